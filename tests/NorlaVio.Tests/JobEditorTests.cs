/*
 * Drives the job editor on real forms. A new job is filled in, saved and reopened, and the
 * credit-hold warning, the reports menu, email and automatic email are run through toolbar items
 * and private handlers. Each test saves the rows it needs with a random tag in their codes and
 * names and searches by those values. Tests that change preference rows keep the old values and
 * restore them in finally. Dialogs are answered by a timer in Click or by the Screens helpers, and
 * the captions they report are asserted in order.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>
    /// The job editor (CRUD1Job on BaseJob, the form Jobs > Add New Job opens for JobForm 1) driven under Xvfb against
    /// the SQL Server stand-in: a new job is filled, saved with the next job number and opened again.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class JobEditorTests
    {
        public JobEditorTests()
        {
            // xUnit builds an instance per fact, so each test starts the database and runs with
            // administrator permissions at security level 5.
            Database.Start();
            GlobalVars.gcEffectivePermissions = Permissions.Administrator;
            GlobalVars.gintSecurityLevel = 5;
        }

        /// <summary>
        /// Searches the runtime type and then each base type, because private fields declared on
        /// BaseJob are not found through GetField on CRUD1Job.
        /// </summary>
        private static T Field<T>(object form, string name)
        {
            for (Type t = form.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
                if (f != null) return (T)f.GetValue(form);
            }
            throw new MissingFieldException(form.GetType().Name, name);
        }

        /// <summary>Clicks a toolbar item; a question it raises is answered Yes, a notice is closed.</summary>
        private static void Click(Form form, string item)
        {
            // Ticks every 200 ms, including inside any modal loop the click starts.
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                // Every visible form other than the editor is treated as a dialog; the list is
                // copied because closing a form changes OpenForms.
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f != form && f.Visible).ToList())
                {
                    // The mnemonic ampersand is stripped, so "&Yes" matches. A form with a Yes
                    // button is answered Yes, and any other form is closed.
                    Button yes = f.Controls.OfType<Button>().FirstOrDefault(b => b.Text.Replace("&", "") == "Yes");
                    if (yes != null) yes.PerformClick(); else f.Close();
                }
            };
            timer.Start();
            Field<DevExpress.XtraBars.BarItem>(form, item).PerformClick();
            // One DoEvents after the click processes what is still queued before the timer is
            // stopped.
            Application.DoEvents();
            timer.Stop();
            timer.Dispose();
        }

        [Fact]
        public void NewJobSavesWithTheNextNumberAndOpensWithItsValues()
        {
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            // Status IDs are supplied, not generated; Next gives a number from 100000 to 999999
            // for this one.
            var status = new NorlaVio.BusinessEntities.JobStatuses { ID = new Random().Next(100000, 1000000), StatusCode = "OPN", JobStatus = "Open " + tag, BackColor1 = "White", BackColor2 = "White", ForeColor = "Black", Font = "Tahoma" };
            Assert.True(NorlaVio.BusinessLogicLayer.JobStatuses.Save(ref status));
            var type = new JobType { TypeCode = "J" + tag.Substring(0, 4), Description = "Pump service " + tag };
            Assert.True(JobTypes.Save(ref type));
            var customer = new Customer { MainName = "Customer " + tag };
            Assert.True(Customers.Save(ref customer));
            var clerk = new Employee { Surname = "Clerk", AKA = "Clerk " + tag, EmpCode = "C" + tag, Active = true };
            clerk.Mobile = clerk.Home = clerk.Address = clerk.Suburb = clerk.PostCode = clerk.Allergies = clerk.Medications = "";
            Assert.True(Employees.Save(ref clerk));
            string description = "Replace the seals " + tag;

            // ID 0 opens the editor on a new job.
            using (var editor = new CRUD1Job(0))
            {
                editor.Show();
                Field<LookUpEdit>(editor, "xcbJobStatus").EditValue = status.ID;
                Field<LookUpEdit>(editor, "xcbJobType").EditValue = type.ID;
                Field<LookUpEdit>(editor, "xcbCustomer").EditValue = customer.ID;
                // The booked-in-by box is saved into TakenBy, as the assert below shows.
                Field<LookUpEdit>(editor, "xcbBookedInBy").EditValue = clerk.ID;
                Field<CheckEdit>(editor, "chkSLA").Checked = true;
                Field<MemoEdit>(editor, "memoDescription").Text = description;
                // Any question the save raises is answered Yes.
                Click(editor, "btnSave");
            }

            Job saved = Assert.Single(Jobs.FindBy(JobFields.Descrip, description));
            // The job number equals LastJobNum in job preferences row 1, so the save took the next
            // number and stored it back there.
            Assert.Equal(Job_Prefs.FindByID(1).LastJobNum, saved.JobNum);
            Assert.Equal(status.ID, saved.JobStatus);
            Assert.Equal(type.ID, saved.JobType);
            Assert.Equal(customer.ID, saved.CustomerID);
            Assert.Equal(clerk.ID, saved.TakenBy);
            Assert.True(saved.SLAJob);

            // Reopened by ID, the editor shows the saved values. EditValue is an object, so
            // Convert.ToInt32 turns it into an int for comparison.
            using (var editor = new CRUD1Job(saved.ID))
            {
                editor.Show();
                Assert.Equal(saved.JobNum, Field<TextEdit>(editor, "txtJobNum").Text);
                Assert.Equal(customer.ID, Convert.ToInt32(Field<LookUpEdit>(editor, "xcbCustomer").EditValue));
                Assert.Equal(type.ID, Convert.ToInt32(Field<LookUpEdit>(editor, "xcbJobType").EditValue));
                Assert.Equal(description, Field<MemoEdit>(editor, "memoDescription").Text);
                Assert.True(Field<CheckEdit>(editor, "chkSLA").Checked);
            }
            Assert.True(Jobs.Delete(saved));
        }

        [Fact]
        public void CustomerWithAClientOnCreditHoldClosesANewJobUnlessTheOverridePreferenceIsOn()
        {
            // The client is on credit hold with account code HOLD1, and the site customer points
            // at it through ClientID.
            var client = new Customer { MainName = "Held " + Guid.NewGuid().ToString("N"), AccountCode = "HOLD1", AccountOnHold = true };
            Assert.True(Customers.Save(ref client));
            var customer = new Customer { MainName = "Site " + Guid.NewGuid().ToString("N"), ClientID = client.ID };
            Assert.True(Customers.Save(ref customer));
            Invoice_Pref prefs = Invoice_Prefs.FindByID(1);
            // Kept so that finally can put the preference back.
            bool allow = prefs.AllowOpenCreditOverride;
            try
            {
                // Runs with the override on first, then off.
                foreach (bool overrideOn in new[] { true, false })
                {
                    prefs.AllowOpenCreditOverride = overrideOn;
                    // Saved before the editor is built, so the new editor reads this setting.
                    Assert.True(Invoice_Prefs.Save(ref prefs));
                    var editor = new CRUD1Job(0);
                    editor.Show();
                    Field<LookUpEdit>(editor, "xcbCustomer").EditValue = customer.ID;
                    // The close-up handler is called directly with a null sender and null
                    // arguments. Screens.Closing returns the boxes as "caption: text", and only
                    // the part before the first colon is compared: a single WARNING ! box appears
                    // in both runs.
                    Assert.Equal(new[] { "WARNING !" }, Screens.Closing(() => typeof(BaseJob).GetMethod("xcbCustomer_Closed", BindingFlags.NonPublic | BindingFlags.Instance)
                        .Invoke(editor, new object[] { null, null })).Select(m => m.Split(':')[0]));
                    // With the override off the editor disposes itself; with it on, the editor
                    // stays open and shows the client's debtor code.
                    Assert.Equal(!overrideOn, editor.IsDisposed);
                    if (overrideOn) Assert.Equal("HOLD1", Field<TextEdit>(editor, "txtDebtorCode").Text);
                    // Disposed here in both runs, since the loop builds a new editor each time.
                    editor.Dispose();
                }
            }
            finally
            {
                // Runs even when an assert fails, so the preference is put back and the two
                // customers are deleted.
                prefs.AllowOpenCreditOverride = allow;
                Invoice_Prefs.Save(ref prefs);
                Customers.Delete(customer);
                Customers.Delete(client);
            }
        }

        [Fact]
        public void ReportsMenuShowsPartsAvailabilityHistoryAndServicesList()
        {
            var job = new Job { JobNum = "R" + Guid.NewGuid().ToString("N").Substring(0, 8), Descrip = "Pump service" };
            Assert.True(Jobs.Save(ref job));
            using (var editor = new CRUD1Job(job.ID))
            {
                editor.Show();
                // Each report entry, once clicked, shows exactly one window, captioned Preview.
                foreach (string report in new[] { "Parts Availability", "History", "Services List" })
                {
                    Assert.Equal(new[] { "Preview" }, Screens.Closing(() => Screens.Shown(editor, report).PerformClick()));
                }
            }
            Assert.True(Jobs.Delete(job));
        }

        [Fact]
        public void EmailFromAnEmptyDocumentsTabAnsweredYesGoesOnWithoutAnAttachment()
        {
            var customer = new Customer { MainName = "Customer " + Guid.NewGuid().ToString("N").Substring(0, 8), Email = "site@example.com" };
            Assert.True(Customers.Save(ref customer));
            var job = new Job { JobNum = "E" + Guid.NewGuid().ToString("N").Substring(0, 8), CustomerID = customer.ID, Descrip = "Pump service" };
            Assert.True(Jobs.Save(ref job));
            using (var editor = new CRUD1Job(job.ID))
            {
                editor.Show();
                // The documents tab is selected while it holds nothing.
                Field<DevExpress.XtraTab.XtraTabControl>(editor, "xtraTabJobs").SelectedTabPage = Field<DevExpress.XtraTab.XtraTabPage>(editor, "xTabJobsDocs");
                // The email handler is called directly, and the question it raises is answered
                // Yes.
                Screens.AnsweringYes(editor, () => typeof(BaseJob).GetMethod("btnEmail_Click", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(editor, new object[] { null, null }));
            }
            // The send is recorded in the job history as "Sent email to " followed by the
            // customer's name.
            Assert.Contains(JobHistorys.FindBy(JobHistoryFields.JobID, job.ID), h => h.Details == "Sent email to " + customer.MainName);
            Assert.True(Jobs.Delete(job));
        }

        [Fact]
        public void AutoEmailOnSaveMailsTheLoadedSupervisorAndKeepsTheJobOpen()
        {
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            var status = new NorlaVio.BusinessEntities.JobStatuses { ID = new Random().Next(100000, 1000000), StatusCode = "OPN", JobStatus = "Open " + tag, BackColor1 = "White", BackColor2 = "White", ForeColor = "Black", Font = "Tahoma" };
            Assert.True(NorlaVio.BusinessLogicLayer.JobStatuses.Save(ref status));
            var type = new JobType { TypeCode = "J" + tag.Substring(0, 4), Description = "Pump service " + tag };
            Assert.True(JobTypes.Save(ref type));
            var customer = new Customer { MainName = "Customer " + tag, Email = "site" + tag + "@example.com" };
            Assert.True(Customers.Save(ref customer));
            // The supervisor has an address; the technician has none, so that send fails.
            var boss = new Employee { Surname = "Boss", AKA = "Boss " + tag, EmpCode = "B" + tag, Active = true };
            var tech = new Employee { Surname = "Tech", AKA = "Tech " + tag, EmpCode = "T" + tag, Active = true };
            foreach (Employee e in new[] { boss, tech })
            {
                // Text fields, email included, are blanked before the first save; each employee
                // goes through a local because a foreach variable can't be passed by ref.
                e.Email = e.Mobile = e.Home = e.Address = e.Suburb = e.PostCode = e.Allergies = e.Medications = "";
                Employee saved = e;
                Assert.True(Employees.Save(ref saved));
            }
            // Only the supervisor gets an address, then is saved again.
            boss.Email = "boss" + tag + "@example.com";
            Assert.True(Employees.Save(ref boss));
            var job = new Job { JobNum = "M" + tag, JobStatus = status.ID, JobType = type.ID, CustomerID = customer.ID, TakenBy = boss.ID, Supervisor = boss.ID, AllocatedTo = tech.ID, Descrip = "Replace the seals" };
            Assert.True(Jobs.Save(ref job));

            // The SMTP host becomes the address this listener is bound to, set in both the comms
            // preference row and GlobalVars.
            TcpListener server = DataTierTests.MailServer();
            Comms_Pref comms = Comms_Prefs.FindByID(1);
            Job_Pref prefs = Job_Prefs.FindByID(1);
            // The original values are kept for the finally block.
            string smtp = comms.SMTPServer, sender = comms.SenderEmail, globalSmtp = GlobalVars.gstrSMTPServer;
            bool autoEmail = prefs.AutoEmail, everyChange = prefs.EveryChange;
            comms.SMTPServer = GlobalVars.gstrSMTPServer = ((IPEndPoint)server.LocalEndpoint).Address.ToString();
            comms.SenderEmail = "office@example.com";
            prefs.AutoEmail = prefs.EveryChange = true;
            // && stops at the first failed save, so the job preferences are saved only after the
            // comms ones succeed.
            Assert.True(Comms_Prefs.Save(ref comms) && Job_Prefs.Save(ref prefs));
            try
            {
                using (var editor = new CRUD1Job(job.ID))
                {
                    editor.Show();
                    // Edit mode first, then Save.
                    Field<DevExpress.XtraBars.BarItem>(editor, "btnEdit").PerformClick();
                    var shown = Screens.Closing(() => Field<DevExpress.XtraBars.BarItem>(editor, "btnSave").PerformClick());
                    // Four boxes in this order: Message Sent twice, then Small Problem and Email
                    // Error.
                    Assert.Equal(new[] { "Message Sent", "Message Sent", "Small Problem", "Email Error" }, shown.Select(m => m.Split(':')[0]));
                    // The failed send does not close the editor.
                    Assert.False(editor.IsDisposed);
                }
                // A notification row is kept for the supervisor's address.
                Assert.NotEmpty(Notifications.FindBy(NotificationFields.NotificationAddress, boss.Email));
            }
            finally
            {
                // The listener is stopped, and every changed setting, the global included, is put
                // back.
                server.Stop();
                comms.SMTPServer = smtp;
                comms.SenderEmail = sender;
                GlobalVars.gstrSMTPServer = globalSmtp;
                prefs.AutoEmail = autoEmail;
                prefs.EveryChange = everyChange;
                Comms_Prefs.Save(ref comms);
                Job_Prefs.Save(ref prefs);
            }
        }
    }
}
