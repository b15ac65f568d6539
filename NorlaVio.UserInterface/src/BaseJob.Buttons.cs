/*
 * Button, menu and grid handlers for the job form, with the helpers they share for logging
 * activity, scheduling, creating documents and sending notifications. Handlers read and update the
 * form's shared fields (Job, Customer, Client, Equipment, Supervisor, Tech1, Tech2, activity,
 * tasks, invoices) and most of them need a loaded Job. Several actions finish by writing a
 * JobHistory entry through UpdateActivity and an audit line through Utils.UpdateAudit. Scheduling
 * calls GetDataFromControls before opening the booking dialog. Document creation fills Word
 * templates and stores the results as new document records. E-mail goes through CreateMessage and
 * then Notifications.SendEmail.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

using DevExpress.LookAndFeel;
using DevExpress.Skins;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraNavBar;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using UpdateTablets;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob
    {
        /// <summary>
        /// Fills the activity field and saves it as a job history entry, using the activity memo as
        /// the details. With isNew false the entry already held in activity is overwritten and
        /// saved again. If activity is still null, nothing is saved. The start time comes from the
        /// activity date editor and the end time is now.
        /// </summary>
        private void UpdateActivity(bool isNew)
        {
            if (isNew) activity = new JobHistory();

            if (activity != null)
            {
                activity.ContactWhen = DateTime.Now;
                activity.JobID = Job.ID;
                activity.Details = memoActivity.Text.Trim();
                activity.EmpID = GlobalVars.gintUserID;
                // The selected job status is stored as the entry's new status, so the history
                // records which status the job had when the entry was made.
                activity.NewStatus = Convert.ToInt32(xcbJobStatus.EditValue);
                activity.TimeStart = dteActivity.DateTime;
                activity.TimeEnd = DateTime.Now;

                // Equipment and customer IDs are set only when those records are loaded; otherwise
                // the entry keeps whatever values it already had.
                if (Equipment != null) activity.EquipmentID = Equipment.ID;
                if (Customer != null) activity.CustomerID = Customer.ID;

                // Save takes the entry by ref, so activity holds whatever object the save hands
                // back.
                JobHistorys.Save(ref activity);
            }
        }

        /// <summary>
        /// Same as the overload above, except the details text comes from act rather than the
        /// activity memo. SendEmail uses this one with isNew true, so every sent e-mail adds its
        /// own history entry.
        /// </summary>
        private void UpdateActivity(bool isNew, string act)
        {
            if (isNew) activity = new JobHistory();

            if (activity != null)
            {
                activity.ContactWhen = DateTime.Now;
                activity.JobID = Job.ID;
                activity.Details = act;
                activity.EmpID = GlobalVars.gintUserID;
                activity.NewStatus = Convert.ToInt32(xcbJobStatus.EditValue);
                activity.TimeStart = dteActivity.DateTime;
                activity.TimeEnd = DateTime.Now;

                if (Equipment != null) activity.EquipmentID = Equipment.ID;
                if (Customer != null) activity.CustomerID = Customer.ID;

                JobHistorys.Save(ref activity);
            }
        }

        /// <summary>
        /// Asks the job preferences for the next job number and shows it. strJobNum is set from the
        /// trimmed text box so the field and the display agree.
        /// </summary>
        private void GetNextJobNum()
        {
            txtJobNum.Text = Job_Prefs.GetNextJobNum();
            strJobNum = txtJobNum.Text.Trim();
        }

        /// <summary>
        /// Resets all global variables
        /// </summary>
        protected virtual void ClearObject()
        {
            // Drops the form's references to the current job and to each record tied to it.
            AI = null;
            Job = null;
            jobType = null;
            Customer = null;
            Client = null;
            Equipment = null;
            equipService = null;
            Raiser = null;
            Tech1 = null;
            Tech2 = null;
            Supervisor = null;
            Requester = null;
            jobPrefs = null;
            activity = null;
            activityTypes = null;
            activities = null;

            // Releases the lookup lists loaded for the form's combos and grids.
            chargeTypes = null;
            couriers = null;
            departments = null;
            docs = null;
            docCategories = null;
            docGroups = null;
            docTypes = null;
            equips = null;
            equipTypes = null;
            employees = null;
            failureModes = null;
            glAccounts = null;
            invoices = null;
            jobstatus = null;
            jobCauses = null;
            jobResponses = null;
            jobSources = null;
            jobTypes = null;
            jobCategories = null;
            jobHistory = null;
            locations = null;
            parts = null;
            parentJobs = null;
            photos = null;
            purchOrders = null;
            satisfactions = null;
            stockItems = null;
            stockSerials = null;
            suppliers = null;
            tasks = null;
            taskTypes = null;
            taskStatuses = null;
            vehicles = null;

            // Releases the binding sources as well, so no grid or combo still points at the old
            // lists after a reset.
            bsCustomers = null;
            bsStatus = null;
            bsJobCauses = null;
            bsResponses = null;
            bsJobTypes = null;
            bsEmployees = null;
            bsChargeTypes = null;
            bsSatisfactions = null;
            bsJobHistory = null;
            bsInvoices = null;
            bsDocs = null;
            bsParts = null;
            bsLocations = null;
            bsParentJobs = null;
            bsTasks = null;
            bsTaskTypes = null; 
            bsTaskStatuses = null;
            bsAssets = null;
            bsGLAccounts = null;
            bsActivityLog = null;
            bsActivityType = null;
        }

        /// <summary>
        /// Opens the customer editor on the loaded customer, passing 0 when none is loaded.
        /// </summary>
        private void btnCustomer_Click(object sender, EventArgs e)
        {
            int id;
            if (Customer != null) id = Customer.ID;
            else id = 0;
            using (CRUDCustomer crud = new CRUDCustomer(id)) { crud.ShowDialog(); }
        }

        /// <summary>
        /// Uses the same customer editor as the customer button, opened on the client record, with
        /// 0 when no client is loaded.
        /// </summary>
        private void btnClient_Click(object sender, EventArgs e)
        {
            int id;
            if (Client != null) id = Client.ID;
            else id = 0;
            using (CRUDCustomer crud = new CRUDCustomer(id)) crud.ShowDialog();
        }

        /// <summary>
        /// Opens the equipment editor on the loaded equipment, passing 0 when none is loaded.
        /// </summary>
        private void btnEquipment_Click(object sender, EventArgs e)
        {
            int id;
            if (Equipment != null) id = Equipment.ID;
            else id = 0;

            using (CRUDEquipment crud = new CRUDEquipment(id)) crud.ShowDialog();
        }

        private void btnStartStop_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Opens the job copy dialog for the current job, but only when the user holds the Copy
        /// permission and a job is loaded; otherwise the click does nothing.
        /// </summary>
        private void btnRecurring_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.Copy)
               && Job != null)
            {
                using (JobCopy copy = new JobCopy(this, Job, false)) copy.ShowDialog();
            }
        }

        /// <summary>
        /// Books the job, then optionally books each of its tasks. Needs the Copy permission and a
        /// loaded job, customer and first technician; if any is missing, the click does nothing.
        /// </summary>
        private void btnScheduleJob_Click(object sender, EventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.Copy)
                && Job != null && Customer != null && Tech1 != null)
            {
                // Copies the form's edits into Job first, so the booking dialog works from what is
                // on screen.
                GetDataFromControls();
                using (CRUDBooking booking = new CRUDBooking(Job)) booking.ShowDialog();

                // The memo text becomes the details of the existing activity entry; with isNew
                // false it is saved only if activity already holds an entry.
                memoActivity.Text = GlobalVars.gstrUser + " scheduled this job";
                boolScheduled = true;
                UpdateActivity(false);
                if (XtraMessageBox.Show("Do you want to schedule all job tasks?", "Schedule Tasks",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // Reloads the task list fresh from the data layer before booking.
                    GetTasksData();
                    if (tasks.Count > 0)
                    {
                        foreach (Task t in tasks)
                        {
                            // Only tasks that start after the date three months before today are
                            // booked; older ones are reported one by one and skipped.
                            if (t.StartDateTime > DateTime.Today.AddMonths(-3))
                            {
                                // A task whose end is not after its start gets a one-hour slot: a
                                // start at 09:00 with an end at 09:00 or earlier becomes 09:00 to
                                // 10:00.
                                if (t.EndDateTime <= t.StartDateTime)
                                {
                                    t.EndDateTime = t.StartDateTime.AddHours(1);
                                }

                                Booking b = new Booking();
                                b.CustomerID = Job.CustomerID;
                                b.Description = t.Details;
                                b.JobID = Job.ID;
                                // The subject joins job number, task number and details, e.g. job
                                // J100, task 3, "Fit pump" gives "(J100 -3)Fit pump".
                                b.Subject = "(" + Job.JobNum + " -" + t.TaskNum + ")" + t.Details;
                                b.EventType = 0;
                                b.Label = t.TaskType;
                                b.AllDay = false;

                                // The employee set on the task takes priority; the job's first
                                // technician is used only when the task has none.
                                if (t.EmpID > 0)
                                {
                                    Employee emp = Employees.FindByID(t.EmpID);
                                    b.Employee = emp.AKA;
                                    b.ResourceID = t.EmpID;
                                }
                                else if (Tech1 != null)
                                {
                                    b.Employee = Tech1.AKA;
                                    b.ResourceID = Tech1.ID;
                                }

                                b.EndTime = t.EndDateTime;
                                b.Location = Job.SiteAddress;
                                b.RecurrenceInfo = string.Empty;
                                b.ReminderInfo = string.Empty;
                                b.StartTime = t.StartDateTime;
                                b.Status = 1;
                                b.Updated = DateTime.Now;

                                Bookings.Save(ref b);

                                Utils.UpdateAudit("Schedule Job Task: " + t.TaskNum); 
                            }
                            else XtraMessageBox.Show("This task does not have a suitable start date to be scheduled" +
                                Environment.NewLine + t.TaskNum + " - " + t.Details, "Small problem");
                        }
                        // Shown once after the loop whenever the job had tasks, even if every task
                        // was skipped.
                        XtraMessageBox.Show("Job tasks have been scheduled!");
                    }
                    // The list is released after scheduling, so the next use loads it again.
                    tasks = null;
                }
            }
        }

        /// <summary>
        /// Opens the task editor with 0 as its first argument, this form's intID and the job's
        /// equipment serial.
        /// </summary>
        private void btnTasks_Click(object sender, EventArgs e)
        {
            using (CRUDTask crud = new CRUDTask(0, this.intID, Job.SerialNum)) crud.ShowDialog();
        }

        /// <summary>
        /// Opens the job selected as parent in its own dialog. Nothing happens when the parent
        /// combo is empty.
        /// </summary>
        private void btnParentJob_Click(object sender, EventArgs e)
        {
            if (!string.IsNullOrEmpty(xcbParents.Text))
            {
                BaseJob job = new BaseJob();
                // The JobForm preference chooses which of the five job forms shows the parent. If
                // the preference matches none of them, the plain BaseJob created above is shown
                // instead.
                switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
                {
                    case (Int32)Constants.JobForms.Job1: job = new CRUD1Job(Convert.ToInt32(xcbParents.EditValue)); break;
                    case (Int32)Constants.JobForms.Job2: job = new CRUD2Job(Convert.ToInt32(xcbParents.EditValue)); break;
                    case (Int32)Constants.JobForms.Job3: job = new CRUD3Job(Convert.ToInt32(xcbParents.EditValue)); break;
                    case (Int32)Constants.JobForms.Job4: job = new CRUD4Job(Convert.ToInt32(xcbParents.EditValue)); break;
                    case (Int32)Constants.JobForms.Job5: job = new CRUD5Job(Convert.ToInt32(xcbParents.EditValue)); break;
                }
                job.ShowDialog();
                job = null;
            }
        }

        /// <summary>
        /// Previews the parts picking list report for the current job.
        /// </summary>
        private void btnPickingList_Click(object sender, EventArgs e)
        {
            using (rptPartsPickList report = new rptPartsPickList(Job.ID)) report.ShowPreviewDialog();
        }

        /// <summary>
        /// Opens a blank document editor, then reloads the form's data so a newly added document
        /// shows up.
        /// </summary>
        private void btnAddDocFile_Click(object sender, EventArgs e)
        {
            using (CRUDDoc crud = new CRUDDoc(0)) crud.ShowDialog();
            RefreshData();
        }

        /// <summary>
        /// Takes the document off this job without deleting its record: JobID is set to 0 and the
        /// record is saved again.
        /// </summary>
        private void btnDeleteDoc_Click(object sender, EventArgs e)
        {
            int id = Convert.ToInt32(gvwJobDocs.GetFocusedRowCellValue("ID"));
            NorlaVio.BusinessEntities.DocManagement doc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(id);
            if (doc != null)
            {
                doc.JobID = 0;
                // The audit line and the history entry are written only when the save succeeds.
                // The document grid is refreshed either way.
                if (NorlaVio.BusinessLogicLayer.DocManagement.Save(ref doc))
                {
                    Utils.UpdateAudit(string.Format("Removed Doc: {0} from Job: {1}", doc.DocPath, Job.JobNum));
                    if (activity == null) activity = new JobHistory();
                    memoActivity.Text = "Document " + doc.DocTitle + " Removed";
                    UpdateActivity(false);
                    JobHistorys.Save(ref activity);
                }
                GetDocsData();
            }
            doc = null;
        }

        private void btnCreateDocs_ItemClick(object sender, ItemClickEventArgs e)
        {
            CreateDocs();
        }

        /// <summary>
        /// Builds job documents from templates. It looks up the doc type described as Template and
        /// uses the first match, so at least one must exist. Then it takes every document of that
        /// type for this job's job type. Documents with stored content are processed.
        /// </summary>
        private void CreateDocs()
        {
            string strNewPath = string.Empty;
            List<DocType> dts = DocTypes.FindBy(Constants.DocTypeFields.Description, "Template");
            int nId = dts[0].ID;

            List<NorlaVio.BusinessEntities.DocManagement> docs = NorlaVio.BusinessLogicLayer.DocManagement.FindBy(Constants.DocManagementFields.DocType, "=", nId,
                Constants.DocManagementFields.JobTypeID, "=", Job.JobType);

            if (docs.Count > 0)
            {
                foreach (NorlaVio.BusinessEntities.DocManagement doc in docs)
                {
                    if (doc.DocBlob != null)
                    {
                        // Only .DOCX templates are filled. The template is loaded from its DocPath
                        // on disk, not from the stored blob.
                        if (Path.GetExtension(doc.DocPath).ToUpper() == ".DOCX")
                        {
                            string strOldPath = doc.DocPath;
                            // The output goes into the template's folder, named from the job
                            // number, e.g. template C:\T\swms.docx for job J100 gives C:\T\J100
                            // SWMS.DOCX.
                            strNewPath = Path.GetDirectoryName(doc.DocPath) + "\\" + Job.JobNum + " SWMS.DOCX";
                            Novacode.DocX document = Novacode.DocX.Load(strOldPath);

                            // Placeholders in square brackets are replaced with job, customer and
                            // supervisor details. Supervisor and Equipment (used below) must be
                            // loaded, because their members are read directly.
                            document.ReplaceText("[MainName]", xcbCustomer.Text);
                            document.ReplaceText("[SiteAddress]", Job.SiteAddress);
                            document.ReplaceText("[SiteContact]", Job.SiteContact);
                            document.ReplaceText("[JobNum]", Job.JobNum);
                            document.ReplaceText("[Supervisor]", Supervisor.AKA);
                            document.ReplaceText("[JobDescription]", Job.Descrip);
                            document.ReplaceText("[JobDate]", Job.DueDate.ToShortDateString());
                            document.ReplaceText("[JobType]", Convert.ToString(JobTypes.GetField(Job.JobType, Constants.JobTypeFields.Description)));
                            // These three placeholders get fixed legislation and standard text
                            // rather than job data.
                            document.ReplaceText("[ComAct]", "Work, Health & Safety Act, 2011");
                            document.ReplaceText("[ComRegs]", "Work, Health & Safety Regulations, 2011");
                            document.ReplaceText("[Standard]", "AS/NZ 4801:2001 Occupational Health and Safety Management Standard");

                            document.SaveAs(strNewPath);

                            // The filled file is stored as a new document record tied to this job,
                            // customer, equipment and job type. Its content is the saved file read
                            // back as bytes.
                            NorlaVio.BusinessEntities.DocManagement dm = new NorlaVio.BusinessEntities.DocManagement();
                            dm.CustomerID = Job.CustomerID;
                            dm.DateIn = DateTime.Now;
                            dm.DocCategory = doc.DocCategory;
                            dm.DocGroup = doc.DocGroup;
                            dm.DocPath = strNewPath;
                            dm.DocTitle = Path.GetFileNameWithoutExtension(strNewPath);
                            dm.DocUsed = true;
                            dm.EmployeeID = Job.AllocatedTo;
                            dm.EquipID = Job.SerialNum;
                            dm.EquipTypeID = Equipment.EquipType;
                            dm.FileType = ".DOCX";
                            dm.JobID = Job.ID;
                            dm.JobTypeID = Job.JobType;
                            byte[] blob = File.ReadAllBytes(strNewPath);
                            dm.DocBlob = blob;

                            if (NorlaVio.BusinessLogicLayer.DocManagement.Save(ref dm)) Utils.UpdateAudit("SAVE Document: " + dm.DocTitle);

                            // The local file is deleted when the DeleteFileFromFolder preference is true. The
                            // stored blob remains the copy.
                            if (Convert.ToBoolean(Doc_Prefs.GetField(Constants.Doc_PrefsFields.DeleteFileFromFolder)))
                            {
                                File.Delete(strNewPath);
                                Utils.UpdateAudit(string.Format("DELETED file {0} from folder", strNewPath));
                            }
                        }

                        // The print prompt uses strNewPath both as title and as the file to open.
                        if (DevExpress.XtraEditors.XtraMessageBox.Show("Would you like to print this document now?", 
                            strNewPath, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                            == DialogResult.Yes)
                        {
                            // Creates a COM object from a fixed CLSID and drives it late-bound
                            // through dynamic. Missing.Value fills every optional argument of
                            // Open, PrintOut and Close.
                            dynamic wp = Activator.CreateInstance(Type.GetTypeFromCLSID(new Guid("000209FF-0000-0000-C000-000000000046")));
                            dynamic doc1 = wp.Documents.Open(strNewPath, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value);
                            doc1.PrintOut(Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value,
                                Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value,
                                Missing.Value);
                            doc1.Close(Missing.Value, Missing.Value, Missing.Value);
                            wp = null;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// If the job has no invoices, a new invoice is opened. Afterwards the user is asked in
        /// every case whether to stamp the job as invoiced.
        /// </summary>
        private void btnAddInvoice_Click(object sender, EventArgs e)
        {
            if (invoices.Count > 0)
            {
                if (XtraMessageBox.Show("Invoice/s for this job already exist. Are you sure you want to create a new invoice? (You can ammend an existing invoice by selecting it from the Invoice tab)",
                "Creating a new invoice", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                }
            }
            else OpenInvoice(true);

            if(XtraMessageBox.Show("Do you want to set the Job Invoiced field? Answer NO if you intend to add more tasks to this job. (You can do this at a later time. If you say YES now, the job will be flagged as Completed.)",
                "Set Job Flags", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                // This only sets InvoiceRaised on the in-memory Job; it is not saved here.
                Job.InvoiceRaised = DateTime.Now;
            }
        }

        /// <summary>
        /// Works the same way as the add-invoice handler: a new invoice when none exist, then the
        /// optional InvoiceRaised stamp on the in-memory Job.
        /// </summary>
        private void btnInvoice_Click(object sender, EventArgs e)
        {
            if (invoices.Count > 0)
            {
                if (XtraMessageBox.Show("Invoice/s for this job already exist. Are you sure you want to create a new invoice? (You can ammend an existing invoice by selecting it from the Invoice tab)",
                "Creating a new invoice", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                }
            }
            else OpenInvoice(true);

            if (XtraMessageBox.Show("Do you want to set the Job Invoiced field? Answer NO if you intend to add more tasks to this job. " +
                "(You can do this at a later time. If you say YES now, the job will be flagged as Completed.)",
                "Set Job Flags", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                Job.InvoiceRaised = DateTime.Now;
            }
        }

        /// <summary>
        /// A double-click on the invoice grid opens the invoice in edit mode rather than as a new
        /// one.
        /// </summary>
        private void gvwJobInvoices_DoubleClick(object sender, EventArgs e)
        {
            OpenInvoice(false);
        }

        private void OpenInvoice(bool lNewInvoice)
        {
        }

        public void PublishTaskItems(int nCounter)
        {
        }

        /// <summary>
        /// Opens the notification dialog filled with the job status message. "EMAIL" opens it
        /// without SMS text, "ALL" adds the SMS text from GetSMSMsg, and any other kind does
        /// nothing.
        /// </summary>
        private void OpenAllNotifications(string kind)
        {
            if (kind == "EMAIL")
            {
                Notification email = new Notification();
                string subject = string.Empty;
                // CreateMessage fills email and subject here only because the address passed
                // contains "@" after its second character.
                CreateMessage("text@test.com", "text", ref email, ref subject);

                using (CRUDNotification crud = new CRUDNotification(0, this, email.Message, true, Customer, true,
                        Client, true, Supervisor, true, Tech1, true, Tech2, Job.ID))
                {
                    crud.ShowDialog();
                }
            }
            else if (kind == "ALL")
            {
                Notification email = new Notification();
                string subject = string.Empty;
                string sms = GetSMSMsg();

                CreateMessage("text@test.com", "text", ref email, ref subject);

                using (CRUDNotification crud = new CRUDNotification(0, this, email.Message, true, Customer, true, Client, true,
                    Supervisor, true, Tech1, true, Tech2, sms, Job.ID))
                {
                    crud.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Builds and sends one job status e-mail. A failed send is turned into an exception so it
        /// reaches the same handler as any other error. Success adds a new history entry, "Sent
        /// email to &lt;name&gt;".
        /// </summary>
        private void SendEmail(string emailAddress, string name)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                Notification email = new Notification();
                string subject = string.Empty;

                CreateMessage(emailAddress, name, ref email, ref subject);

                if (!NorlaVio.BusinessLogicLayer.Notifications.SendEmail(email, subject, null))
                    throw new Exception("The message to " + name + " could not be sent.");

                NorlaVio.BusinessLogicLayer.ActivityTypes.FindBy(NorlaVio.BusinessEntities.Constants.ActivityTypeFields.Description, "EMAIL");
                UpdateActivity(true, "Sent email to " + name);
                this.Cursor = Cursors.Default;
                XtraMessageBox.Show("Your message was sent successfully.", "Message Sent", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                email = null;
            }
            catch (Exception ex)
            {
                // The cursor is put back before the error box, because the earlier reset is
                // skipped when an exception is thrown.
                this.Cursor = Cursors.Default;
                XtraMessageBox.Show(ex.Message, "Email Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
        }

        /// <summary>
        /// Fills email and subject with a plain-text status message built from Job and the current
        /// combo and memo text. A rejected address leaves both untouched, so the caller gets them
        /// back as it passed them.
        /// </summary>
        public void CreateMessage(string emailAddress, string name, ref Notification email, ref string subject)
        {
            if (string.IsNullOrEmpty(emailAddress) || emailAddress.IndexOf("@") <= 1)
            {
                XtraMessageBox.Show(string.Format("This is not a valid email address. {0}" + 
                    "A Job Status Email will not be sent to: {1}", Environment.NewLine, emailAddress), "Small Problem",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            // The same heading text starts both the subject and the message body.
            subject = string.Format("{0} - Notification of Details Change for Job: {1}",
                GlobalVars.gstrAppName, Job.JobNum);
            email.NotificationType = "EMAIL";
            email.NotificationAddress = emailAddress;
            email.NotificationDateTime = DateTime.Now;
            email.NotificationTo = name;
            email.Message = GlobalVars.gstrAppName + " - Notification of Details Change for Job: "
                + Job.JobNum + Environment.NewLine + "--- START OF MESSAGE ---" + Environment.NewLine + Environment.NewLine
                + "This job is currently being attended to by " + xcbAllocated.Text.Trim() + Environment.NewLine
                + "Customer:       " + xcbCustomer.Text.Trim() + Environment.NewLine
                + "Job Number:     " + Job.JobNum + Environment.NewLine
                + "Description:    " + memoDescription.Text.Trim() + Environment.NewLine + Environment.NewLine
                + "Current Status: " + xcbJobStatus.Text.Trim().ToUpper() + Environment.NewLine + Environment.NewLine
                + "Please contact the person above if you require more information about this job."
                + Environment.NewLine + Environment.NewLine + "--- END OF MESSAGE ---";
        }

        /// <summary>
        /// Sends the status e-mail to the customer, supervisor, first and second technician, in
        /// that order. Each send shows its own success or error box.
        /// </summary>
        private void AutoEmail()
        {
            // When no customer is loaded it is looked up from the customer combo and kept in
            // Customer. Nothing is sent if the lookup finds none.
            if (Customer == null)
            {
                Customer = Customers.FindByID(Convert.ToInt32(xcbCustomer.EditValue));
                if (Customer != null) SendEmail(Customer.Email, Customer.MainName);
            }
            else SendEmail(Customer.Email, Customer.MainName);

            // The supervisor and both technicians are e-mailed the same way: already loaded, or
            // looked up from their combo when null. Any record found is kept in its field.
            if (Supervisor == null)
            {
                Supervisor = Employees.FindByID(Convert.ToInt32(xcbSupervisor.EditValue));
                if (Supervisor != null) SendEmail(Supervisor.Email, Supervisor.AKA);
            }
            else SendEmail(Supervisor.Email, Supervisor.AKA);

            if (Tech1 == null)
            {
                Tech1 = Employees.FindByID(Convert.ToInt32(xcbAllocated.EditValue));
                if (Tech1 != null) SendEmail(Tech1.Email, Tech1.AKA);
            }
            else SendEmail(Tech1.Email, Tech1.AKA);

            if (Tech2 == null)
            {
                Tech2 = Employees.FindByID(Convert.ToInt32(xcb2ndTech.EditValue));
                if (Tech2 != null) SendEmail(Tech2.Email, Tech2.AKA);
            }
            else SendEmail(Tech2.Email, Tech2.AKA);
        }

        /// <summary>
        /// Runs the four channel status checks in a fixed order: e-mail, Skype, SMS, Twitter.
        /// </summary>
        private void CheckSocialMedia()
        {
            CheckEmailStatus();
            CheckSkypeStatus();
            CheckSMSStatus();
            CheckTwitterStatus();
        }

        public void CheckSkypeStatus()
        {
        }

        public void CheckTwitterStatus()
        {
        }
    }
}
