/*
 * Small dialogs built on DialogForm. Each constructor lays out its editors, grid and buttons and
 * wires the buttons to business-layer finds and saves. Most of the work that can run without a
 * window is kept in public methods (Send, SendEmail, CopyJob, Upload, Certify, Score, Level,
 * Print, SaveReading, WriteCsv). The buttons call these with values read from the controls, and
 * successful saves are usually followed by an entry through BLL.Utils.UpdateAudit. The
 * CRUDNotification constructors all chain into the seven-argument one, which builds the controls,
 * and then fill in or override the fields it set up.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Net.Mail;
using System.Reflection;
using System.Text;
using System.Windows.Forms;

using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Grid;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Writes, sends and logs an e-mail or SMS, or shows one already sent. The callers pass the
    /// kind ("EMAIL"/"SMS"), the text and the recipient; SendEmail sends a prepared message to the
    /// address on this form without showing it.
    /// </summary>
    public class CRUDNotification : DialogForm
    {
        /// <summary>
        /// These readonly controls are assigned only in the seven-argument constructor. Every other
        /// constructor chains into it, so the controls exist before their own bodies run.
        /// </summary>
        private readonly ComboBoxEdit cboType;
        private readonly TextEdit txtTo;
        private readonly TextEdit txtAddress;
        private readonly TextEdit txtSubject;
        private readonly MemoEdit memoMessage;
        private readonly Attachment attachment;
        /// <summary>
        /// Saved with the notification as its reference. It stays empty unless the customer or job
        /// constructors, or a message already logged, set it.
        /// </summary>
        private string reference = "";

        /// <summary>Shows the e-mail (emailID) or SMS (smsID) already logged; both 0 starts a new e-mail.</summary>
        public CRUDNotification(int emailID, int smsID)
            : this(0, 0, smsID > 0 ? "SMS" : "EMAIL", "", "", "", null)
        {
            // A non-zero emailID takes precedence over smsID. The chained call picked SMS only
            // from smsID, but the saved record's own type then overwrites it.
            BE.Notification sent = BLL.Notifications.FindByID(emailID > 0 ? emailID : smsID);
            // When both IDs are 0 the form stays blank even if the lookup returns something.
            if (sent != null && (emailID > 0 || smsID > 0))
            {
                cboType.EditValue = sent.NotificationType;
                txtTo.Text = sent.NotificationTo;
                txtAddress.Text = sent.NotificationAddress;
                memoMessage.Text = sent.Message;
                reference = sent.NotificationReference;
            }
        }

        public CRUDNotification(int emailID, int smsID, string type, string message, string to, string address)
            : this(emailID, smsID, type, message, to, address, null)
        {
        }

        /// <summary>A message to a customer; the customer is noted as the reference.</summary>
        public CRUDNotification(int emailID, int smsID, string type, string message, BE.Customer customer, string to, string address)
            : this(emailID, smsID, type, message, to, address, null)
        {
            // The customer is dereferenced directly, so passing null throws here.
            reference = "Customer " + customer.ID;
        }

        public CRUDNotification(int emailID, int smsID, string type, string message, string to, string address, Attachment attachment)
        {
            this.attachment = attachment;
            this.Text = "Notification";
            cboType = AddEditor("Type", new ComboBoxEdit());
            cboType.Properties.Items.AddRange(new object[] { "EMAIL", "SMS" });
            // Upper-cased so that "sms" or "Email" match the list items "SMS" and "EMAIL", which
            // Send compares against.
            cboType.EditValue = type.ToUpper();
            txtTo = AddEditor("To", new TextEdit());
            txtTo.Text = to;
            txtAddress = AddEditor("Address / Number", new TextEdit());
            txtAddress.Text = address;
            txtSubject = AddEditor("Subject", new TextEdit());
            txtSubject.Text = "Message from " + BLL.GlobalVars.gstrTradingAs;
            memoMessage = new MemoEdit();
            memoMessage.Height = 150;
            AddEditor("Message", memoMessage);
            memoMessage.Text = message;
            // This button's result is None, so a failed send keeps the dialog open with the user's
            // text. Only a true result sets OK, which closes the dialog.
            AddButton("Send", DialogResult.None, delegate { if (Send()) { DialogResult = DialogResult.OK; } });
            AddButton("Close", DialogResult.Cancel, null);
        }

        /// <summary>Project notice: see the full form below; smsMessage is the text offered when SMS is chosen.</summary>
        public CRUDNotification(int id, Form callingForm, string message, bool custNotif, object customer, bool clientNotif, object client,
            bool superNotif, object supervisor, bool notif4, object recipient4, bool notif5, object recipient5, string smsMessage)
            : this(id, callingForm, message, custNotif, customer, clientNotif, client, superNotif, supervisor, notif4, recipient4, notif5, recipient5, smsMessage, 0)
        {
        }

        /// <summary>Job notice: the job is noted as the reference.</summary>
        public CRUDNotification(int id, Form callingForm, string message, bool custNotif, object customer, bool clientNotif, object client,
            bool superNotif, object supervisor, bool notif4, object recipient4, bool notif5, object recipient5, int jobID)
            : this(id, callingForm, message, custNotif, customer, clientNotif, client, superNotif, supervisor, notif4, recipient4, notif5, recipient5, "", jobID)
        {
        }

        /// <summary>
        /// One message to each recipient whose flag is set (customer, client, supervisor and two
        /// more, each a Customer, Contact or Employee): by e-mail to their addresses, or by SMS to
        /// their mobiles with the SMS text when SMS is chosen.
        /// </summary>
        public CRUDNotification(int id, Form callingForm, string message, bool custNotif, object customer, bool clientNotif, object client,
            bool superNotif, object supervisor, bool notif4, object recipient4, bool notif5, object recipient5, string smsMessage, int jobID)
            : this(id, 0, "EMAIL", message, "", "", null)
        {
            // Three lists filled in one pass. names gets one entry per recipient, while emails and
            // mobiles get only non-empty values, so the three lists need not line up.
            List<string> names = new List<string>();
            List<string> emails = new List<string>();
            List<string> mobiles = new List<string>();
            // A recipient whose flag is false becomes null and is skipped, even if an object was
            // passed. The order, customer, client, supervisor, fourth and fifth, fixes the order
            // of the names and addresses.
            object[] recipients = { custNotif ? customer : null, clientNotif ? client : null, superNotif ? supervisor : null, notif4 ? recipient4 : null, notif5 ? recipient5 : null };
            foreach (object recipient in recipients)
            {
                if (recipient != null)
                {
                    Type t = recipient.GetType();
                    // Properties are found by name through reflection. MainName is used if the
                    // type has one, otherwise AKA. Email and Mobile must exist on every recipient
                    // type; GetProperty returns null for a missing name, and GetValue on that null
                    // throws.
                    PropertyInfo name = t.GetProperty("MainName") ?? t.GetProperty("AKA");
                    names.Add(Convert.ToString(name.GetValue(recipient, null)));
                    AddIfAny(emails, t.GetProperty("Email").GetValue(recipient, null));
                    AddIfAny(mobiles, t.GetProperty("Mobile").GetValue(recipient, null));
                }
            }
            // A jobID of 0, as passed by the project notice, leaves the reference empty.
            if (jobID > 0)
            {
                reference = "Job " + jobID;
            }
            txtTo.Text = string.Join("; ", names.ToArray());
            // The address field starts as the e-mail list; names are joined with "; " and
            // addresses with ";" without a space.
            txtAddress.Text = string.Join(";", emails.ToArray());
            // Changing the type replaces the whole address field and message, so edits made before
            // switching are lost. Choosing SMS with an empty smsMessage falls back to the e-mail
            // message.
            cboType.EditValueChanged += delegate
            {
                bool sms = Convert.ToString(cboType.EditValue) == "SMS";
                txtAddress.Text = string.Join(";", (sms ? mobiles : emails).ToArray());
                memoMessage.Text = sms && !string.IsNullOrEmpty(smsMessage) ? smsMessage : message;
            };
        }

        /// <summary>
        /// Only non-empty strings are added. Null values and values of any other type fail the "as
        /// string" cast and are skipped.
        /// </summary>
        private static void AddIfAny(List<string> list, object value)
        {
            if (!string.IsNullOrEmpty(value as string))
            {
                list.Add((string)value);
            }
        }

        /// <summary>
        /// Captures the form as it is when Send runs. The address is trimmed and the time stamped
        /// is the moment of sending, not the moment the form opened.
        /// </summary>
        private BE.Notification BuildNotification()
        {
            BE.Notification n = new BE.Notification();
            n.NotificationType = Convert.ToString(cboType.EditValue);
            n.NotificationTo = txtTo.Text;
            n.NotificationAddress = txtAddress.Text.Trim();
            n.NotificationReference = reference;
            n.NotificationDateTime = DateTime.Now;
            n.Message = memoMessage.Text;
            return n;
        }

        /// <summary>Sends what is on the form and logs it; false with a message when it could not be sent.</summary>
        public bool Send()
        {
            BE.Notification n = BuildNotification();
            // The only check made before sending. The address was trimmed, so one made only of
            // spaces also counts as missing.
            if (n.NotificationAddress.Length == 0)
            {
                XtraMessageBox.Show("Please enter an address to send to.", "Small problem");
                return false;
            }
            bool sent;
            try
            {
                // Only the e-mail path passes the subject and attachment; the SMS path sends the
                // notification alone.
                sent = n.NotificationType == "SMS"
                    ? BLL.Notifications.SendSMSViaEmail(BLL.GlobalVars.gstrSMTPServer, BLL.GlobalVars.gstrSenderEmail, n)
                    : BLL.Notifications.SendEmail(BLL.GlobalVars.gstrSMTPServer, BLL.GlobalVars.gstrSenderEmail, n, txtSubject.Text, attachment);
            }
            catch (Exception ex)
            {
                // A send that throws is reported and returns false. Nothing is logged or audited.
                XtraMessageBox.Show("The message could not be sent: " + ex.Message, "Small problem");
                return false;
            }
            // Logging and the audit entry happen only on success. A false result without an
            // exception shows no message here.
            if (sent)
            {
                n.NotificationResponse = "Sent";
                BLL.Notifications.Save(ref n);
                BLL.Utils.UpdateAudit("SEND " + n.NotificationType + " to " + n.NotificationAddress);
            }
            return sent;
        }

        /// <summary>Sends the message to the address on this form (set by the constructor) without showing the form.</summary>
        public bool SendEmail(string smtpServer, string senderEmail, BE.Notification message, string subject, Attachment attach)
        {
            // The form's address replaces the message's only when the form has one; otherwise the
            // message keeps its own address.
            if (txtAddress.Text.Trim().Length > 0)
            {
                message.NotificationAddress = txtAddress.Text.Trim();
            }
            // Forced to an e-mail stamped now, whatever the form shows. Unlike Send, no audit
            // entry is written.
            message.NotificationType = "EMAIL";
            message.NotificationDateTime = DateTime.Now;
            bool sent = BLL.Notifications.SendEmail(smtpServer, senderEmail, message, subject, attach);
            if (sent)
            {
                BLL.Notifications.Save(ref message);
            }
            return sent;
        }
    }

    /// <summary>A photo of a job or of a piece of equipment: load it from a file, save or delete it.</summary>
    public class CRUDPic : DialogForm
    {
        private readonly int ownerID;
        /// <summary>
        /// Only the exact string "Job" selects job photos; any other ownerType is handled as
        /// equipment.
        /// </summary>
        private readonly bool isJob;
        private readonly PictureEdit picture;
        private BE.JobPhoto jobPhoto;
        private BE.EquipmentPhoto equipmentPhoto;

        public CRUDPic(int id, int ownerID, string ownerType)
        {
            this.ownerID = ownerID;
            this.isJob = ownerType == "Job";
            this.Text = ownerType + " Photo";
            picture = new PictureEdit();
            picture.Height = 300;
            picture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom;
            AddEditor("Photo", picture);
            if (isJob)
            {
                // An id of 0, or one that is not found, gives a new, unsaved photo entity. That
                // keeps jobPhoto non-null for SavePhoto and DeletePhoto.
                jobPhoto = (id > 0 ? BLL.JobPhotos.FindByID(id) : null) ?? new BE.JobPhoto();
                picture.Image = jobPhoto.Photo;
            }
            else
            {
                // The same fallback for equipment: equipmentPhoto is never null after this.
                equipmentPhoto = (id > 0 ? BLL.EquipmentPhotos.FindByID(id) : null) ?? new BE.EquipmentPhoto();
                picture.Image = equipmentPhoto.Photo;
            }
            AddButton("Load...", DialogResult.None, delegate { LoadFile(); });
            AddButton("Save", DialogResult.None, delegate { if (SavePhoto()) { DialogResult = DialogResult.OK; } });
            AddButton("Delete", DialogResult.None, delegate { DeletePhoto(); });
            AddButton("Close", DialogResult.Cancel, null);
        }

        private void LoadFile()
        {
            using (OpenFileDialog dlg = new OpenFileDialog())
            {
                dlg.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All files|*.*";
                if (dlg.ShowDialog() == DialogResult.OK)
                {
                    // LoadImage reads the whole file first, so the chosen file is not left locked
                    // while the photo is shown.
                    picture.Image = LoadImage(dlg.FileName);
                }
            }
        }

        /// <summary>Reads an image without keeping the file open.</summary>
        public static Image LoadImage(string path)
        {
            // GDI+ needs the stream behind Image.FromStream to stay open for the image's lifetime.
            // Copying into a new Bitmap lets both the stream and the file be released on return.
            using (MemoryStream ms = new MemoryStream(File.ReadAllBytes(path)))
            {
                return new Bitmap(Image.FromStream(ms));
            }
        }

        public bool SavePhoto()
        {
            // Nothing to save gives false without a message, so the Save button leaves the dialog
            // open.
            if (picture.Image == null)
            {
                return false;
            }
            bool saved;
            if (isJob)
            {
                // The owner is set at every save, so a new photo is tied to the owner passed to
                // the constructor.
                jobPhoto.JobID = ownerID;
                jobPhoto.Photo = picture.Image;
                saved = BLL.JobPhotos.Save(ref jobPhoto);
            }
            else
            {
                equipmentPhoto.EquipmentID = ownerID;
                equipmentPhoto.Photo = picture.Image;
                saved = BLL.EquipmentPhotos.Save(ref equipmentPhoto);
            }
            if (saved)
            {
                BLL.Utils.UpdateAudit("Save " + (isJob ? "Job" : "Equipment") + " photo for: " + ownerID);
            }
            return saved;
        }

        private void DeletePhoto()
        {
            if (XtraMessageBox.Show("Are you sure you want to delete this photo?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // Only a photo already stored (ID above 0) is deleted. For an unsaved one the
                // result is false and no audit entry is made, but the dialog still closes after
                // Yes.
                bool deleted = isJob ? jobPhoto.ID > 0 && BLL.JobPhotos.Delete(jobPhoto) : equipmentPhoto.ID > 0 && BLL.EquipmentPhotos.Delete(equipmentPhoto);
                if (deleted)
                {
                    BLL.Utils.UpdateAudit("DELETE " + (isJob ? "Job" : "Equipment") + " photo for: " + ownerID);
                }
                Close();
            }
        }
    }

    /// <summary>
    /// Copies a job, with its tasks and parts if asked, under a new job number. With repeat set,
    /// several copies are made, each due a number of days after the one before.
    /// </summary>
    public class JobCopy : DialogForm
    {
        private readonly BE.Job job;
        private readonly CheckEdit chkTasks;
        private readonly CheckEdit chkParts;
        private readonly SpinEdit spnCopies;
        private readonly SpinEdit spnDays;

        /// <summary>The jobs made by the last copy.</summary>
        public List<BE.Job> Copies = new List<BE.Job>();

        public JobCopy(BaseJob callingForm, BE.Job job, bool repeat)
        {
            this.job = job;
            this.Text = "Copy Job " + job.JobNum;
            chkTasks = AddEditor("Copy tasks", new CheckEdit());
            chkTasks.Properties.Caption = "";
            chkTasks.Checked = true;
            chkParts = AddEditor("Copy parts", new CheckEdit());
            chkParts.Properties.Caption = "";
            spnCopies = AddEditor("Number of copies", new SpinEdit());
            spnCopies.Value = 1;
            spnDays = AddEditor("Days between copies", new SpinEdit());
            spnDays.Value = 7;
            // Without repeat the count and spacing are locked at 1 and 7. With one copy the
            // spacing has no effect, because the first copy keeps the original due date.
            spnCopies.Enabled = spnDays.Enabled = repeat;
            AddButton("Copy", DialogResult.None, delegate
            {
                CopyJob((int)spnCopies.Value, (int)spnDays.Value, chkTasks.Checked, chkParts.Checked);
                XtraMessageBox.Show("Job copied to " + string.Join(", ", Copies.ConvertAll(j => j.JobNum).ToArray()), "Copy Job");
                DialogResult = DialogResult.OK;
            });
            AddButton("Cancel", DialogResult.Cancel, null);
        }

        /// <summary>
        /// Shallow copy through reflection of every readable, writable, non-indexed public
        /// property. Fields are not copied, and reference-typed values end up shared with the
        /// source object.
        /// </summary>
        private static T Clone<T>(T source) where T : new()
        {
            T copy = new T();
            foreach (PropertyInfo pi in typeof(T).GetProperties())
            {
                if (pi.CanRead && pi.CanWrite && pi.GetIndexParameters().Length == 0)
                {
                    pi.SetValue(copy, pi.GetValue(source, null), null);
                }
            }
            return copy;
        }

        public void CopyJob(int copies, int daysBetween, bool withTasks, bool withParts)
        {
            Copies.Clear();
            for (int n = 1; n <= copies; n++)
            {
                BE.Job newJob = Clone(job);
                // The ID is cleared to 0, the value these dialogs use for a record not yet stored.
                // A new number is drawn for each copy.
                newJob.ID = 0;
                newJob.JobNum = BLL.Job_Prefs.GetNextJobNum();
                newJob.ParentJob = job.ID;
                newJob.JobIn = DateTime.Now;
                // Copy n is due (n − 1) × daysBetween days after the original. With 3 copies 7
                // days apart, an original due on day D gives D, D+7 and D+14. A job with no due
                // date (MinValue) keeps none.
                newJob.DueDate = job.DueDate == DateTime.MinValue ? job.DueDate : job.DueDate.AddDays(daysBetween * (n - 1));
                // Progress dates belong to the original job.
                newJob.Repaired = newJob.JobCompleted = newJob.InvoiceRaised = newJob.PickedUp = DateTime.MinValue;
                newJob.CustNotified = newJob.ClientNotified = DateTime.MinValue;
                newJob.UpdateUser = BLL.GlobalVars.gstrUser;
                newJob.Updated = DateTime.Now;
                // The tasks and parts below are linked through newJob.ID and JobNum as they stand
                // after this Save.
                BLL.Jobs.Save(ref newJob);

                if (withTasks)
                {
                    // Tasks and parts are always read from the original job, so every copy gets
                    // its own clones of the same set.
                    foreach (BE.Task task in BLL.Tasks.FindBy(TaskFields.JobID, job.ID))
                    {
                        BE.Task newTask = Clone(task);
                        newTask.ID = 0;
                        newTask.JobID = newJob.ID;
                        newTask.JobNum = newJob.JobNum;
                        // Copied tasks start as not invoiced.
                        newTask.Invoiced = false;
                        BLL.Tasks.Save(ref newTask);
                    }
                }
                if (withParts)
                {
                    foreach (BE.Part part in BLL.Parts.FindBy(PartFields.JobID, job.ID))
                    {
                        BE.Part newPart = Clone(part);
                        newPart.ID = 0;
                        newPart.JobID = newJob.ID;
                        // Ordering, receipt and issue dates are cleared on each copied part.
                        newPart.DateOrdered = newPart.DateReceived = newPart.DateOut = DateTime.MinValue;
                        BLL.Parts.Save(ref newPart);
                    }
                }
                // One audit entry per copy, naming the original and the new job number.
                BLL.Utils.UpdateAudit("COPY Job: " + job.JobNum + " to " + newJob.JobNum);
                Copies.Add(newJob);
            }
        }
    }

    /// <summary>Books a job on the work scheduler: the job's booking if it has one, otherwise a new one.</summary>
    public class CRUDBooking : CRUDRecord<BE.Booking>
    {
        /// <summary>
        /// The base constructor receives the ScheduleID of the job's existing booking, or 0 when
        /// the job has none.
        /// </summary>
        public CRUDBooking(BE.Job job)
            : base("Booking", JobBookingID(job), BLL.Bookings.FindByID, BLL.Bookings.Save, BLL.Bookings.Delete)
        {
            // A booking is keyed by ScheduleID rather than ID, the same value JobBookingID passes
            // to the base constructor.
            keyProperty = "ScheduleID";
            // The customer is looked up inside the lambda, when the defaults are applied rather
            // than when the form is built. The job's number and customer name form the subject,
            // and the slot runs one hour from the current time.
            Defaults = b =>
            {
                BE.Customer customer = BLL.Customers.FindByID(job.CustomerID);
                b.JobID = job.ID;
                b.CustomerID = job.CustomerID;
                b.ResourceID = job.AllocatedTo;
                b.StartTime = DateTime.Now;
                b.EndTime = DateTime.Now.AddHours(1);
                b.Subject = "Job: " + job.JobNum + (customer == null ? "" : " " + customer.MainName);
                b.Description = job.Descrip;
                b.Location = job.SiteAddress;
            };
            AddLookup("ResourceID", "Employee", BLL.Employees.FindBy(EmployeeFields.Active, true), "AKA");
            AddField("StartTime", "Start");
            AddField("EndTime", "End");
            AddField("AllDay");
            AddField("Subject");
            AddField("Location");
            AddField("Description");
        }

        private static int JobBookingID(BE.Job job)
        {
            List<BE.Booking> booked = BLL.Bookings.FindBy(BookingFields.JobID, job.ID);
            // When several bookings belong to the job, the first one returned is edited.
            return booked.Count > 0 ? booked[0].ScheduleID : 0;
        }
    }

    /// <summary>One customer at a glance: contact details, jobs, quotes and what is owed.</summary>
    public class CustomerSynopsis : DialogForm
    {
        public CustomerSynopsis(BE.Customer customer)
        {
            this.Text = "Customer Synopsis: " + customer.MainName;
            List<BE.Job> jobs = BLL.Jobs.FindBy(JobFields.CustomerID, customer.ID);
            List<BE.Quote> quotes = BLL.Quotes.FindBy(QuoteFields.CustomerID, customer.ID);
            // Sums total and balance over every invoice whose InvClient is this customer.
            decimal invoiced = 0, owing = 0;
            foreach (BE.InvoiceHeader inv in BLL.InvoiceHeaders.FindBy(InvoiceHeaderFields.InvClient, customer.ID))
            {
                invoiced += inv.InvTotal;
                owing += inv.BalanceOwing;
            }
            StringBuilder sb = new StringBuilder();
            sb.AppendLine(customer.MainName + " (" + customer.CustCode + ")");
            sb.AppendLine(string.Join(" ", new[] { customer.Addr1, customer.Suburb, customer.State, customer.PostCode }).Trim());
            sb.AppendLine("Phone: " + customer.WorkPhone + "   Mobile: " + customer.Mobile + "   Email: " + customer.Email);
            // Here a job counts as open when it has no completion date (MinValue). The dashboard
            // instead decides by job status.
            sb.AppendLine("Jobs: " + jobs.Count + "   Open: " + jobs.FindAll(j => j.JobCompleted == DateTime.MinValue).Count + "   Quotes: " + quotes.Count);
            // The "C" format uses the current culture's currency.
            sb.AppendLine("Invoiced: " + invoiced.ToString("C") + "   Owing: " + owing.ToString("C") + (customer.AccountOnHold ? "   ACCOUNT ON HOLD" : ""));
            MemoEdit memo = new MemoEdit();
            memo.Height = 100;
            memo.Properties.ReadOnly = true;
            // AddEditor returns the memo, so its text is set on the same line.
            AddEditor("Summary", memo).Text = sb.ToString();
            AddGrid(jobs, 250, "JobNum", "Descrip", "JobIn", "DueDate", "JobCompleted");
            AddButton("Close", DialogResult.Cancel, null);
        }
    }

    /// <summary>
    /// Picks the project that the charge rates of another project are copied to; the choice is
    /// handed back through the calling list's ProjectID and ParentProjectID (0 when cancelled).
    /// </summary>
    public class ProjectsPopup : DialogForm
    {
        public ProjectsPopup(BrowseProjectChargeRates callingForm, int projectID)
        {
            this.Text = "Copy Charge Rates To";
            // The project whose rates are being copied is left out of the choices.
            List<BE.Project> projects = BLL.Projects.Find().FindAll(p => p.ID != projectID);
            LookUpEdit lupProject = AddLookup("Copy to project", projects, "ProjectName");
            // Reset first so that Cancel, or closing the window, leaves 0 for the caller to see.
            // ParentProjectID is set only on OK.
            callingForm.ProjectID = 0;
            AddButton("OK", DialogResult.OK, delegate
            {
                callingForm.ParentProjectID = projectID;
                // With nothing chosen, EditValue is null and Convert.ToInt32 gives 0, the same as
                // a cancel.
                callingForm.ProjectID = Convert.ToInt32(lupProject.EditValue);
            });
            AddButton("Cancel", DialogResult.Cancel, null);
        }
    }

    /// <summary>
    /// The project editor's Add Employees: each person chosen from the active staff is put on the
    /// project, as a double-click in the project's asset list puts an asset on it.
    /// </summary>
    public class AddProjectEmployees : DialogForm
    {
        public AddProjectEmployees(int projectID)
        {
            this.Text = "Add Employees";
            GridView gvwEmps = AddGrid(BLL.Employees.FindBy(EmployeeFields.Active, true), 300, "EmpCode", "AKA", "FirstNames", "Surname");
            gvwEmps.OptionsSelection.MultiSelect = true;
            AddButton("Add", DialogResult.OK, delegate
            {
                // One ProjectEmployee is saved for each selected row, in selection order.
                foreach (int row in gvwEmps.GetSelectedRows())
                {
                    BE.ProjectEmployee pe = new BE.ProjectEmployee();
                    pe.EmpID = Convert.ToInt32(gvwEmps.GetRowCellValue(row, "ID"));
                    pe.ProjectID = projectID;
                    BLL.ProjectEmployees.Save(ref pe);
                }
            });
            AddButton("Cancel", DialogResult.Cancel, null);
        }
    }

    /// <summary>Asks why a rostered shift was moved; reason stays empty when cancelled.</summary>
    public class RosterPopup : DialogForm
    {
        /// <summary>
        /// Public so the caller can read it after the dialog closes. It stays empty on Cancel.
        /// </summary>
        public string reason = string.Empty;

        public RosterPopup(ManageRosters callingForm)
        {
            this.Text = "Reason for change";
            TextEdit txtReason = AddEditor("Reason", new TextEdit());
            // Trimmed, so a reason made only of spaces comes back empty as well.
            AddButton("OK", DialogResult.OK, delegate { reason = txtReason.Text.Trim(); });
            AddButton("Cancel", DialogResult.Cancel, null);
        }
    }

    /// <summary>Edits one roster entry from the roster scheduler.</summary>
    public class UDRoster : CRUDRecord<BE.Roster>
    {
        public UDRoster(int id)
            : base("Roster", id, BLL.Rosters.FindByID, BLL.Rosters.Save, BLL.Rosters.Delete)
        {
            AddField("RosterName");
            AddLookup("EmployeeID", "Employee", BLL.Employees.Find(), "AKA");
            AddLookup("ShiftID", "Shift", BLL.Shifts.Find(), "ShiftName");
            AddLookup("CrewID", "Crew", BLL.Crews.Find(), "Name");
            AddField("StartTime");
            AddField("EndTime");
            AddField("AllDay");
            AddField("Location");
            AddField("Description");
        }
    }

    /// <summary>Meal bookings for the coming days, one row per booking, with a copy to a spreadsheet file (CSV).</summary>
    public class MealsReport : DialogForm
    {
        private readonly List<BE.ATMBooking> meals;

        public MealsReport(int days)
        {
            this.Text = "Meals for the next " + days + " days";
            DateTime from = DateTime.Today, to = DateTime.Today.AddDays(days);
            // Overlap test with the window from today up to, but not including, today plus days.
            // With days = 7, a booking that ended yesterday is left out, and so is one starting on
            // day 7.
            meals = BLL.ATMBookings.FindBy(ATMBookingFields.Type, "Meals").FindAll(b => b.FromDate < to && b.ToDate >= from);
            GridView view = AddGrid(meals, 300, "EmployeeID", "FromDate", "ToDate", "Description", "Roster", "Cost");
            AddButton("Save as CSV...", DialogResult.None, delegate { SaveCsv(); });
            AddButton("Close", DialogResult.Cancel, null);
        }

        private void SaveCsv()
        {
            using (SaveFileDialog dlg = new SaveFileDialog())
            {
                dlg.Filter = "CSV files|*.csv";
                dlg.FileName = "Meals.csv";
                if (dlg.ShowDialog() == DialogResult.OK)
                {
                    WriteCsv(dlg.FileName);
                }
            }
        }

        public void WriteCsv(string path)
        {
            // A header line, then one line per booking. Only the description is quoted, with its
            // inner quotes doubled as CSV requires; the other values are written as they are.
            StringBuilder sb = new StringBuilder("Employee,From,To,Description,Roster,Cost" + Environment.NewLine);
            foreach (BE.ATMBooking b in meals)
            {
                // The employee is looked up per row, and an unknown one leaves the name blank.
                BE.Employee emp = BLL.Employees.FindByID(b.EmployeeID);
                sb.AppendLine(string.Join(",", new[] { emp == null ? "" : emp.AKA, b.FromDate.ToShortDateString(), b.ToDate.ToShortDateString(),
                    "\"" + (b.Description ?? "").Replace("\"", "\"\"") + "\"", b.Roster, b.Cost.ToString() }));
            }
            // Replaces any existing file at the path.
            File.WriteAllText(path, sb.ToString());
        }
    }

    /// <summary>Registers several files at once in document management under one type and category.</summary>
    public class UploadDocs : DialogForm
    {
        private readonly List<string> files = new List<string>();
        private readonly LookUpEdit lupType;
        private readonly LookUpEdit lupCategory;
        private readonly MemoEdit memoFiles;

        public UploadDocs()
        {
            this.Text = "Upload Documents";
            lupType = AddLookup("Document type", BLL.DocTypes.Find(), "Description");
            lupCategory = AddLookup("Category", BLL.DocCategorys.Find(), "Description");
            memoFiles = new MemoEdit();
            memoFiles.Height = 150;
            memoFiles.Properties.ReadOnly = true;
            AddEditor("Files", memoFiles);
            AddButton("Add Files...", DialogResult.None, delegate
            {
                using (OpenFileDialog dlg = new OpenFileDialog())
                {
                    dlg.Multiselect = true;
                    if (dlg.ShowDialog() == DialogResult.OK)
                    {
                        // Each Add Files appends, so choosing a file twice lists it twice and
                        // registers it twice.
                        files.AddRange(dlg.FileNames);
                        memoFiles.Text = string.Join(Environment.NewLine, files.ToArray());
                    }
                }
            });
            // The Upload button's result is OK, so the dialog closes after the upload whatever the
            // count. A type or category left empty converts to 0.
            AddButton("Upload", DialogResult.OK, delegate { Upload(files, Convert.ToInt32(lupType.EditValue), Convert.ToInt32(lupCategory.EditValue)); });
            AddButton("Cancel", DialogResult.Cancel, null);
        }

        /// <summary>
        /// Only registers each path as given; the files themselves are not read or copied here.
        /// Returns the number saved.
        /// </summary>
        public static int Upload(IEnumerable<string> paths, int docType, int docCategory)
        {
            int count = 0;
            foreach (string path in paths)
            {
                BE.DocManagement doc = new BE.DocManagement();
                doc.DocTitle = Path.GetFileNameWithoutExtension(path);
                // For "Report.PDF" the title is "Report" and the type "PDF". A name with no
                // extension gets an empty type.
                doc.FileType = Path.GetExtension(path).TrimStart('.');
                doc.DocPath = path;
                doc.DocType = docType;
                doc.DocCategory = docCategory;
                doc.DateIn = doc.ChangeDate = DateTime.Now;
                doc.ChangedBy = BLL.GlobalVars.gintUserID;
                if (BLL.DocManagement.Save(ref doc))
                {
                    BLL.Utils.UpdateAudit("UPLOAD Document: " + doc.DocTitle);
                    count++;
                }
            }
            return count;
        }
    }

    /// <summary>
    /// Records documents whose files were edited outside the program: each registered file
    /// written since its recorded change date gets that date and the current user.
    /// </summary>
    public class EditedFilesHarvester
    {
        public int Harvest()
        {
            int count = 0;
            foreach (BE.DocManagement doc in BLL.DocManagement.Find())
            {
                // Documents with no path, or with a file that no longer exists, are skipped.
                if (!string.IsNullOrEmpty(doc.DocPath) && File.Exists(doc.DocPath))
                {
                    DateTime written = File.GetLastWriteTime(doc.DocPath);
                    // Allows one second of slack. A stored change time of 10:00:00.4 and a file
                    // written at 10:00:01.2 are treated as the same edit and skipped.
                    if (written > doc.ChangeDate.AddSeconds(1))
                    {
                        // DocManagement is a class, so edited refers to the same object as doc;
                        // the listed entity itself is changed.
                        BE.DocManagement edited = doc;
                        edited.ChangeDate = written;
                        edited.ChangedBy = BLL.GlobalVars.gintUserID;
                        if (BLL.DocManagement.Save(ref edited))
                        {
                            count++;
                        }
                    }
                }
            }
            // The audit entry and the message appear on every run, even when nothing was found.
            BLL.Utils.UpdateAudit("HARVEST edited documents: " + count);
            XtraMessageBox.Show(count + " edited document(s) recorded.", "Edited files");
            return count;
        }
    }

    /// <summary>Gives a certification to each chosen asset, or renews the one of that name it already has.</summary>
    public class CertifyAsset : DialogForm
    {
        private readonly GridView gvwAssets;
        private readonly TextEdit txtName;
        private readonly DateEdit dteCertified;
        private readonly DateEdit dteExpiry;
        private readonly TextEdit txtNotes;

        public CertifyAsset()
        {
            this.Text = "Certify Assets";
            txtName = AddEditor("Certification", new TextEdit());
            dteCertified = AddEditor("Certified on", new DateEdit());
            dteCertified.DateTime = DateTime.Today;
            dteExpiry = AddEditor("Expires on", new DateEdit());
            dteExpiry.DateTime = DateTime.Today.AddYears(1);
            txtNotes = AddEditor("Notes", new TextEdit());
            gvwAssets = AddGrid(BLL.Equipments.FindBy(EquipmentFields.Active, true), 300, "PlantID", "Descrip", "CertificationDate");
            gvwAssets.OptionsSelection.MultiSelect = true;
            AddButton("Certify", DialogResult.None, delegate
            {
                List<int> ids = new List<int>();
                foreach (int row in gvwAssets.GetSelectedRows())
                {
                    ids.Add(Convert.ToInt32(gvwAssets.GetRowCellValue(row, "ID")));
                }
                XtraMessageBox.Show(Certify(ids, txtName.Text.Trim(), dteCertified.DateTime, dteExpiry.DateTime, txtNotes.Text) + " asset(s) certified.", "Certify Assets");
            });
            AddButton("Close", DialogResult.Cancel, null);
        }

        public static int Certify(IEnumerable<int> assetIDs, string name, DateTime certified, DateTime expiry, string notes)
        {
            int count = 0;
            foreach (int assetID in assetIDs)
            {
                // An existing certification is matched by exact, case-sensitive name on that asset
                // and renewed; otherwise a new one is made. Renewal overwrites its dates, notes
                // and authoriser.
                BE.Certification cert = BLL.Certifications.FindBy(CertificationFields.AssetID, assetID).Find(c => c.CertifName == name) ?? new BE.Certification();
                BE.Equipment asset = BLL.Equipments.FindByID(assetID);
                cert.CertifName = name;
                cert.AssetID = assetID;
                cert.AssetTypeID = asset.EquipType;
                cert.CertificationDate = certified;
                cert.ExpiryDate = expiry;
                cert.AuthorisedBy = BLL.GlobalVars.gintUserID;
                cert.Notes = notes;
                if (BLL.Certifications.Save(ref cert))
                {
                    // The asset's own certification date is updated only after the certification
                    // saved, and only that save decides whether the asset is counted.
                    asset.CertificationDate = certified;
                    BLL.Equipments.Save(ref asset);
                    BLL.Utils.UpdateAudit("CERTIFY Asset: " + asset.PlantID + " " + name);
                    count++;
                }
            }
            return count;
        }
    }

    /// <summary>
    /// Likelihood times consequence gives the risk score, banded as in the risk assessment list.
    /// With an assessment's ID the result can be saved to it.
    /// </summary>
    public class RiskCalculator : DialogForm
    {
        /// <summary>
        /// Each entry's position plus 1 equals the number it starts with, which is how indexes
        /// become the 1–5 ratings.
        /// </summary>
        private static readonly string[] Likelihoods = { "1 Rare", "2 Unlikely", "3 Possible", "4 Likely", "5 Almost certain" };
        private static readonly string[] Consequences = { "1 Insignificant", "2 Minor", "3 Moderate", "4 Major", "5 Catastrophic" };
        private readonly BE.RiskAssessment assessment;
        private readonly ComboBoxEdit cboLikely;
        private readonly ComboBoxEdit cboConsequence;
        private readonly LabelControl lblResult;

        public RiskCalculator(int id)
        {
            this.Text = "Risk Calculator";
            // With no assessment (id 0 or not found) the form only calculates, and no Save button
            // is added.
            assessment = id > 0 ? BLL.RiskAssessments.FindByID(id) : null;
            cboLikely = AddEditor("Likelihood", new ComboBoxEdit());
            cboLikely.Properties.Items.AddRange(Likelihoods);
            cboConsequence = AddEditor("Consequence", new ComboBoxEdit());
            cboConsequence.Properties.Items.AddRange(Consequences);
            lblResult = AddEditor("Risk", new LabelControl());
            // Without this, auto-sizing would override the 270-pixel width that AddEditor sets,
            // and the coloured band would only be as wide as its text.
            lblResult.AutoSizeMode = LabelAutoSizeMode.None;
            if (assessment != null)
            {
                // Stored ratings are clamped to 1–5 before becoming indexes 0–4, so a stored 0
                // shows as 1 and a 7 shows as 5.
                cboLikely.SelectedIndex = Math.Max(0, Math.Min(4, assessment.LikelyRisk - 1));
                cboConsequence.SelectedIndex = Math.Max(0, Math.Min(4, assessment.ConsequenceRisk - 1));
            }
            // The handlers are attached after the stored values are shown, so presetting does not
            // fire them. The single ShowResult call below covers the initial state.
            cboLikely.SelectedIndexChanged += delegate { ShowResult(); };
            cboConsequence.SelectedIndexChanged += delegate { ShowResult(); };
            ShowResult();
            if (assessment != null)
            {
                AddButton("Save", DialogResult.OK, delegate { SaveAssessment(); });
            }
            AddButton("Close", DialogResult.Cancel, null);
        }

        public static int Score(int likely, int consequence)
        {
            // With both ratings from 1 to 5, the score runs from 1 to 25.
            return likely * consequence;
        }

        public static string Level(int score)
        {
            // Bands: 20–25 Extreme, 15–19 Very High, 10–14 High, 4–9 Medium, 1–3 Low. For example,
            // likelihood 3 and consequence 4 score 12, which is High.
            return score >= 20 ? "Extreme" : score >= 15 ? "Very High" : score >= 10 ? "High" : score >= 4 ? "Medium" : "Low";
        }

        private void ShowResult()
        {
            // Until both lists have a choice, the result is blank with the plain background.
            if (cboLikely.SelectedIndex < 0 || cboConsequence.SelectedIndex < 0)
            {
                lblResult.Text = "";
                lblResult.BackColor = SystemColors.Control;
                return;
            }
            int score = Score(cboLikely.SelectedIndex + 1, cboConsequence.SelectedIndex + 1);
            lblResult.Text = score + " - " + Level(score);
            // The colours follow the same thresholds as Level, from light green for Low to red for
            // Extreme.
            lblResult.BackColor = score >= 20 ? Color.Red : score >= 15 ? Color.Fuchsia : score >= 10 ? Color.Orange : score >= 4 ? Color.Yellow : Color.LightGreen;
        }

        private void SaveAssessment()
        {
            BE.RiskAssessment ra = assessment;
            // The rating is stored as index plus 1, matching the number at the start of the list
            // entry.
            ra.LikelyRisk = cboLikely.SelectedIndex + 1;
            ra.ConsequenceRisk = cboConsequence.SelectedIndex + 1;
            ra.RiskScore = Score(ra.LikelyRisk, ra.ConsequenceRisk);
            ra.AssessorID = BLL.GlobalVars.gintUserID;
            ra.AssessmentDate = DateTime.Now;
            if (BLL.RiskAssessments.Save(ref ra))
            {
                BLL.Utils.UpdateAudit("Save Risk Assessment: " + ra.ID);
            }
        }
    }

    /// <summary>Prints typed or loaded text as it stands on a chosen printer.</summary>
    public class RawPrint : DialogForm
    {
        private readonly ComboBoxEdit cboPrinter;
        private readonly MemoEdit memoText;

        public RawPrint()
        {
            this.Text = "Raw Print";
            cboPrinter = AddEditor("Printer", new ComboBoxEdit());
            foreach (string printer in PrinterSettings.InstalledPrinters)
            {
                cboPrinter.Properties.Items.Add(printer);
            }
            // Preselects the default printer, which is what a new PrinterSettings names.
            cboPrinter.EditValue = new PrinterSettings().PrinterName;
            memoText = new MemoEdit();
            memoText.Height = 250;
            memoText.Font = new Font(FontFamily.GenericMonospace, 9);
            AddEditor("Text", memoText);
            AddButton("Load File...", DialogResult.None, delegate
            {
                using (OpenFileDialog dlg = new OpenFileDialog())
                {
                    if (dlg.ShowDialog() == DialogResult.OK)
                    {
                        memoText.Text = File.ReadAllText(dlg.FileName);
                    }
                }
            });
            AddButton("Print", DialogResult.None, delegate { Print(Convert.ToString(cboPrinter.EditValue), memoText.Text); });
            AddButton("Close", DialogResult.Cancel, null);
        }

        public static void Print(string printerName, string text)
        {
            // Carriage returns are removed so that both CRLF and LF text split into the same
            // lines. Lines are printed as they are, without wrapping.
            string[] lines = text.Replace("\r", "").Split('\n');
            // Declared outside the handler so that each PrintPage call carries on from the first
            // line not yet printed.
            int next = 0;
            using (Font font = new Font(FontFamily.GenericMonospace, 9))
            using (PrintDocument doc = new PrintDocument())
            {
                doc.PrinterSettings.PrinterName = printerName;
                doc.PrintPage += delegate(object s, PrintPageEventArgs e)
                {
                    float y = e.MarginBounds.Top;
                    // Prints as many whole lines as fit between the top and bottom margins, each
                    // one font height below the last.
                    while (next < lines.Length && y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom)
                    {
                        e.Graphics.DrawString(lines[next++], font, Brushes.Black, e.MarginBounds.Left, y);
                        y += font.GetHeight(e.Graphics);
                    }
                    // Setting HasMorePages makes PrintDocument raise PrintPage again for the next
                    // page, until every line is out.
                    e.HasMorePages = next < lines.Length;
                };
                doc.Print();
            }
        }
    }

    /// <summary>Enters the current hour meter and odometer reading of one asset after another.</summary>
    public class CRUDMeterReadings : DialogForm
    {
        private readonly LookUpEdit lupAsset;
        private readonly TextEdit txtHours;
        private readonly TextEdit txtKilometres;

        public CRUDMeterReadings()
        {
            this.Text = "Meter Readings";
            lupAsset = AddLookup("Asset", BLL.Equipments.FindBy(EquipmentFields.Active, true), "PlantID");
            txtHours = AddEditor("Hours", new TextEdit());
            txtKilometres = AddEditor("Kilometres", new TextEdit());
            lupAsset.EditValueChanged += delegate
            {
                BE.Equipment asset = BLL.Equipments.FindByID(Convert.ToInt32(lupAsset.EditValue));
                // Choosing an asset shows its current readings. The cast to object lets the
                // conditional combine null with a decimal.
                txtHours.EditValue = asset == null ? null : (object)asset.CurrentHours;
                txtKilometres.EditValue = asset == null ? null : (object)asset.CurrentKilometres;
            };
            AddButton("Save", DialogResult.None, delegate
            {
                decimal hours, kms;
                // Both values must parse as decimals in the current culture; otherwise nothing is
                // saved.
                if (!decimal.TryParse(txtHours.Text, out hours) || !decimal.TryParse(txtKilometres.Text, out kms))
                {
                    XtraMessageBox.Show("Please enter the hours and kilometres as numbers.", "Small problem");
                    return;
                }
                SaveReading(Convert.ToInt32(lupAsset.EditValue), hours, kms);
                // Clearing the asset readies the form for the next one. The change fires
                // EditValueChanged again, this time with an empty value.
                lupAsset.EditValue = null;
            });
            AddButton("Close", DialogResult.Cancel, null);
        }

        /// <summary>
        /// Returns false without saving when the asset is not found. The readings replace the
        /// asset's current values, and only the audit entry keeps the old ones in any form.
        /// </summary>
        public static bool SaveReading(int assetID, decimal hours, decimal kilometres)
        {
            BE.Equipment asset = BLL.Equipments.FindByID(assetID);
            if (asset == null)
            {
                return false;
            }
            asset.CurrentHours = hours;
            asset.CurrentKilometres = kilometres;
            bool saved = BLL.Equipments.Save(ref asset);
            if (saved)
            {
                BLL.Utils.UpdateAudit("METER Reading: " + asset.PlantID + " " + hours + "h " + kilometres + "km");
            }
            return saved;
        }
    }
}
