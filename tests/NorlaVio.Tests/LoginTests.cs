/*
 * Drives the Login dialog and the Preferences form the way a user would, by filling their editors
 * and clicking their buttons, then checks the session globals and the database rows they leave
 * behind. LogIn shows the dialog without blocking, fills the first two TextEdit controls and
 * clicks OK. While that click runs, a 200 ms timer closes any other form that opens and keeps its
 * caption. SetLogins writes CurrentLogins on NorlaVio_Sys row 1; tests set it before they start
 * and put it back to 0 in finally blocks, so the next test starts from a known count. Private bar
 * items and the main window's LoadPrefs are reached by reflection.
 */
using System;
using System.Linq;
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
    /// The login rules through the Login dialog's own code (under Xvfb), and Preferences loading and saving the
    /// settings rows, against the SQL Server stand-in. The login count lives on NorlaVio_Sys row 1, so these run
    /// one at a time with the other login-count tests.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class LoginTests
    {
        public LoginTests()
        {
            // xUnit builds a new instance for each test, so this runs before every test in the
            // class.
            Database.Start();
        }

        /// <summary>
        /// Opens the dialog, types the user name and password and presses OK; any message box it shows is closed and
        /// its caption returned.
        /// </summary>
        private static DialogResult LogIn(string user, string password, out string message)
        {
            // Disposing the dialog at the end of the block frees it, whatever result the click
            // produced.
            using (var login = new Login(null))
            {
                // The dialog points the data layer at appSettings' server; the tests' stand-in listens on its own port.
                DataConnection.DefaultConnectionString = Database.ConnectionString;
                // Show rather than ShowDialog, so the test keeps running and can click OK itself.
                login.Show();
                // Takes the first editor as the user name and the second as the password, which
                // relies on their order in the Controls collection.
                var edits = login.Controls.OfType<TextEdit>().ToList();
                edits[0].Text = user;
                edits[1].Text = password;
                string shown = null;
                // A Windows Forms timer ticks through the UI thread's message loop, so it still
                // fires while a message box opened inside PerformClick is pumping messages;
                // without it a message box would block the click forever.
                var timer = new Timer { Interval = 200 };
                timer.Tick += (s, e) =>
                {
                    // The list is copied first because closing a form changes
                    // Application.OpenForms during the loop.
                    foreach (Form f in Application.OpenForms.Cast<Form>().ToList())
                    {
                        if (f != login && f.Visible)
                        {
                            // If several forms are open, the caption of the last one closed is
                            // kept.
                            shown = f.Text;
                            f.Close();
                        }
                    }
                };
                timer.Start();
                login.Controls.OfType<SimpleButton>().First(b => b.Text == "OK").PerformClick();
                // Lets pending messages run before the timer is stopped.
                Application.DoEvents();
                timer.Stop();
                timer.Dispose();
                message = shown;
                // A result of None means the dialog neither closed nor set a result.
                return login.DialogResult;
            }
        }

        /// <summary>
        /// Reads row 1, sets its login count and saves it back by ref.
        /// </summary>
        private static void SetLogins(int count)
        {
            NorlaVio_Sy sys = NorlaVio_Sys.FindByID(1);
            sys.CurrentLogins = count;
            NorlaVio_Sys.Save(ref sys);
        }

        [Fact]
        public void WrongPasswordIsRefusedWithAMessageAndCountsNoLogin()
        {
            // The count and the user id start at 0, so the asserts below show that a failed login
            // changed neither of them.
            SetLogins(0);
            GlobalVars.gintUserID = 0;

            string message;
            DialogResult result = LogIn("admin", "not the password", out message);

            // None means the dialog stayed open and the user can try again; the message box it
            // showed is captioned "Login".
            Assert.Equal(DialogResult.None, result);
            Assert.Equal("Login", message);
            Assert.Equal(0, GlobalVars.gintUserID);
            Assert.Equal(0, NorlaVio_Sys.FindByID(1).CurrentLogins);
        }

        [Fact]
        public void LoginPastTheLicensedUsersIsAborted()
        {
            // With the count equal to the licence count, one more login would go past it.
            int licenses = Convert.ToInt32(NorlaVio.BusinessLogicLayer.Account_Prefs.GetField(Account_PrefsFields.Licenses));
            SetLogins(licenses);
            try
            {
                string message;
                // The dialog answers Abort, and the count stays where it was set, so no login was
                // added.
                Assert.Equal(DialogResult.Abort, LogIn("admin", "admin", out message));
                Assert.Equal(licenses, NorlaVio_Sys.FindByID(1).CurrentLogins);
            }
            finally
            {
                // The count is reset even when an assert fails, because it is shared with the
                // other login-count tests.
                SetLogins(0);
            }
        }

        [Fact]
        public void RefusedStartLeavesTheLoginCountAsItWas()
        {
            int licenses = Convert.ToInt32(NorlaVio.BusinessLogicLayer.Account_Prefs.GetField(Account_PrefsFields.Licenses));
            SetLogins(licenses);
            try
            {
                // Started as Program.Main starts it, on a thread of its own, since the refusal ends the application.
                var start = new System.Threading.Thread(() =>
                {
                    // The timer is created on the new thread, so it ticks in the message loop that
                    // Application.Run starts there.
                    var timer = new Timer { Interval = 200 };
                    timer.Tick += (s, e) =>
                    {
                        // Skips the main window and hidden forms. Any other visible form besides
                        // Login, such as a message box, is closed. The Login form gets admin/admin
                        // and OK.
                        foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Visible && !(f is NorlaVioMain)).ToList())
                        {
                            if (!(f is Login)) { f.Close(); continue; }
                            DataConnection.DefaultConnectionString = Database.ConnectionString;
                            var edits = f.Controls.OfType<TextEdit>().ToList();
                            // The chained assignment gives both editors the same text.
                            edits[0].Text = edits[1].Text = "admin";
                            f.Controls.OfType<SimpleButton>().First(b => b.Text == "OK").PerformClick();
                        }
                    };
                    timer.Start();
                    // Mono's Run then shows the main window that Application.Exit disposed during its Load.
                    try { Application.Run(new NorlaVioMain()); } catch (ObjectDisposedException) { }
                });
                // Windows Forms needs a single-threaded apartment.
                start.SetApartmentState(System.Threading.ApartmentState.STA);
                start.Start();
                // Join returns false if the application has not ended within 60 seconds, and the
                // test then fails.
                Assert.True(start.Join(60000));

                // Even a refused start must not leave an extra login counted.
                Assert.Equal(licenses, NorlaVio_Sys.FindByID(1).CurrentLogins);
            }
            finally
            {
                SetLogins(0);
            }
        }

        [Fact]
        public void LoginFillsTheGlobalsAndCountsTheUser()
        {
            // Starts from 0, so a successful login should raise the count to exactly 1.
            SetLogins(0);
            try
            {
                string message;
                Assert.Equal(DialogResult.OK, LogIn("admin", "admin", out message));

                Employee admin = Employees.FindByUsernamePassword("admin", "admin");
                Assert.Equal(admin.ID, GlobalVars.gintUserID);
                Assert.Equal("admin", GlobalVars.gstrUserCode);
                Assert.Equal(admin.SecurityLevel, GlobalVars.gintSecurityLevel);
                Role role = Roles.FindByID(admin.RoleID);
                // The effective rights are the employee's own permission bits OR'd with the role's
                // bits when a role is found. With no role they are the employee's bits alone.
                Assert.Equal(role == null ? admin.Permissions : admin.Permissions | role.Permissions, GlobalVars.gcEffectivePermissions);
                Assert.Equal(1, NorlaVio_Sys.FindByID(1).CurrentLogins);
            }
            finally
            {
                SetLogins(0);
            }
        }

        [Fact]
        public void PreferencesLoadTheSettingsRowsAndSaveTheEdits()
        {
            Screens.LogInAsAdmin();
            NorlaVio_Sy sys = NorlaVio_Sys.FindByID(1);
            var ops = NorlaVio.BusinessLogicLayer.Operations_Prefs.FindByID(1);
            // The original values are kept so the finally block can restore them.
            string before = sys.TradingAs;
            // A random suffix makes sure the saved value cannot match a value left over from an
            // earlier run.
            string tradingAs = "Trading " + Guid.NewGuid().ToString("N").Substring(0, 6);
            // The "On hold" status row is checked after the save, to show that saving preferences
            // leaves it unchanged.
            var status = BrowseTests.AddJobStatus("On hold");
            using (var prefs = new Preferences())
            {
                prefs.Show();
                // Edit is clicked first, as a user would, before any editor is changed.
                FindBarItem(prefs, "btnEdit").PerformClick();
                TextEdit txtTradingAs = (TextEdit)FindControl(prefs, "txtTradingAs");
                // A null trading name shows as empty text.
                Assert.Equal(before ?? string.Empty, txtTradingAs.Text);

                txtTradingAs.Text = tradingAs;
                ((CheckEdit)FindControl(prefs, "chkServices")).Checked = true;
                ((CheckEdit)FindControl(prefs, "chkCertifications")).Checked = false;
                FindBarItem(prefs, "btnSave").PerformClick();
            }
            // A second, fresh form reloads from the database, which shows that the checkbox value
            // was saved and is not just held by the first form.
            using (var prefs = new Preferences())
            {
                prefs.Show();
                Assert.True(((CheckEdit)FindControl(prefs, "chkServices")).Checked);
            }
            try
            {
                Assert.True(NorlaVio.BusinessLogicLayer.Operations_Prefs.FindByID(1).DisplayServices);
                // After LoadPrefs, the main window shows the Services menu whenever
                // DisplayServices is on.
                Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Always, ServicesMenuAfterLoadPrefs());
                Assert.Equal(tradingAs, NorlaVio_Sys.FindByID(1).TradingAs);
                Assert.Equal("On hold", NorlaVio.BusinessLogicLayer.JobStatuses.FindByID(status.ID).JobStatus);
            }
            finally
            {
                // Puts back the original trading name and the operations row as it was read before
                // the test.
                sys = NorlaVio_Sys.FindByID(1);
                sys.TradingAs = before;
                NorlaVio_Sys.Save(ref sys);
                NorlaVio.BusinessLogicLayer.Operations_Prefs.Save(ref ops);
            }
            // Once restored, if services were originally off, the same menu must be hidden again,
            // which checks the other direction.
            if (!ops.DisplayServices) Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Never, ServicesMenuAfterLoadPrefs());
        }

        [Fact]
        public void PreferencesWithAnEmptyLastInvoiceDateAndNumberStillSave()
        {
            Screens.LogInAsAdmin();
            var inv = NorlaVio.BusinessLogicLayer.Invoice_Prefs.FindByID(1);
            string note = "Receipt " + Guid.NewGuid().ToString("N").Substring(0, 6);
            using (var prefs = new Preferences())
            {
                prefs.Show();
                FindBarItem(prefs, "btnEdit").PerformClick();
                // An empty date and a non-numeric number are typed in. The asserts below show the
                // save still stores the note and keeps the previous invoice number and date.
                FindControl(prefs, "txtLastInvDate").Text = "";
                FindControl(prefs, "txtLastInvoiceNum").Text = "not a number";
                FindControl(prefs, "memoReceiptNote").Text = note;
                FindBarItem(prefs, "btnSave").PerformClick();
            }
            var saved = NorlaVio.BusinessLogicLayer.Invoice_Prefs.FindByID(1);
            Assert.Equal(note, saved.ReceiptMessage);
            Assert.Equal(inv.LastInvoiceNum, saved.LastInvoiceNum);
            Assert.Equal(inv.LastInvoiceDate, saved.LastInvoiceDate);
        }

        [Fact]
        public void RegistrationCodeTypedInEditModeIsRefusedWithItsMessage()
        {
            using (var prefs = new Preferences())
            {
                prefs.Show();
                FindBarItem(prefs, "btnEdit").PerformClick();
                TextEdit code = (TextEdit)FindControl(prefs, "txtRegoCode");
                Assert.False(code.Properties.ReadOnly);
                code.Text = "ABCD-1234-EFGH";
                var rego = (DevExpress.XtraTab.XtraTabPage)FindControl(prefs, "xtabRego");
                ((DevExpress.XtraTab.XtraTabControl)rego.Parent).SelectedTabPage = rego;
                // Screens.Closing runs the click and returns what was shown; exactly one error
                // message is expected.
                var shown = Screens.Closing(() => ((SimpleButton)FindControl(prefs, "btnRego")).PerformClick());
                Assert.Equal(new[] { "Registration error: Invalid Registration or expired code." }, shown);
            }
        }

        /// <summary>The main window's Asset Services item once its LoadPrefs has read the module flags.</summary>
        private static DevExpress.XtraBars.BarItemVisibility ServicesMenuAfterLoadPrefs()
        {
            using (var main = new NorlaVioMain())
            {
                // The private NorlaVioSys field is set by reflection to row 1, and LoadPrefs is
                // called directly, because the window is never shown or loaded here.
                typeof(NorlaVioMain).GetField("NorlaVioSys", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).SetValue(main, NorlaVio_Sys.FindByID(1));
                typeof(NorlaVioMain).GetMethod("LoadPrefs", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(main, null);
                return FindBarItem(main, "mnuEquipServices").Visibility;
            }
        }

        private static Control FindControl(Control parent, string name)
        {
            // Searches all nested children; First throws if no control has that name.
            return parent.Controls.Find(name, true).First();
        }

        private static DevExpress.XtraBars.BarItem FindBarItem(Form form, string name)
        {
            // Bar items are not in the Controls tree, so they are read from the form's private
            // field of that name.
            var field = form.GetType().GetField(name, System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
            return (DevExpress.XtraBars.BarItem)field.GetValue(form);
        }
    }
}
