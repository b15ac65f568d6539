/*
 * Drives the application's WinForms and DevExpress editors in-process against the test database,
 * through helpers in Screens and one xUnit test per behaviour. Designer fields are read by
 * reflection, and protected On* methods are invoked to raise events as a user would. Dialogs that
 * block the test's call are answered by System.Windows.Forms timers. Such a timer only ticks while
 * a message loop runs on this thread, for example the nested loop of a modal dialog or
 * Application.DoEvents. Each test first logs in as the administrator through GlobalVars, which the
 * forms read, and saves its own records with GUID-based names because the database persists across
 * tests.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>Shared steps of the screen tests: the stand-in database, the administrator's login, and finding controls.</summary>
    public static class Screens
    {
        /// <summary>
        /// Needs exactly one employee with EmpCode "admin" in the database, or Single throws.
        /// Database.Start comes first so the lookup already uses the test connection string.
        /// </summary>
        public static void LogInAsAdmin()
        {
            Database.Start();
            Employee admin = Employees.FindBy(EmployeeFields.EmpCode, "admin").Single();
            GlobalVars.gintUserID = admin.ID;
            GlobalVars.gstrUser = admin.AKA;
            GlobalVars.gcEffectivePermissions = Employees.FindEffectivePermissions(admin);
        }

        /// <summary>
        /// Searches every descendant by control name; Single throws if the name is missing or
        /// appears more than once, and the cast throws if the control is of another type.
        /// </summary>
        public static T Find<T>(Control root, string name) where T : Control
        {
            return (T)root.Controls.Find(name, true).Single();
        }

        /// <summary>The rows bound to the form's (first) grid.</summary>
        public static IList Rows(Control form)
        {
            // Takes the first GridControl in the depth-first order of All; its DataSource must be
            // a BindingSource or the cast throws.
            GridControl grid = All(form).OfType<GridControl>().First();
            return ((BindingSource)grid.DataSource).List;
        }

        /// <summary>
        /// Yields every descendant depth-first, each parent before its own children, by recursing
        /// into each child's Controls.
        /// </summary>
        public static IEnumerable<Control> All(Control root)
        {
            foreach (Control c in root.Controls)
            {
                yield return c;
                foreach (Control inner in All(c)) yield return inner;
            }
        }

        /// <summary>
        /// Climbs the base types as well, because GetField with NonPublic does not return private
        /// fields declared on a base class; throws MissingFieldException when no class in the chain
        /// has the field.
        /// </summary>
        public static T Field<T>(object form, string name)
        {
            for (Type t = form.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
                if (f != null) return (T)f.GetValue(form);
            }
            throw new MissingFieldException(form.GetType().Name, name);
        }

        /// <summary>Clicks a toolbar button; the confirmation box it raises is answered Yes.</summary>
        public static void ClickAnsweringYes(Form form, string button)
        {
            AnsweringYes(form, () => Field<BarItem>(form, button).PerformClick());
        }

        /// <summary>Runs the action of the form; the confirmation box it raises is answered Yes.</summary>
        public static void AnsweringYes(Form form, Action action)
        {
            // While the action blocks in a confirmation box's modal loop, each 200 ms tick presses
            // Yes on every other visible form, ignoring the & mnemonic in button text, or closes a
            // form with no Yes button. DoEvents after the action lets queued messages run before
            // the timer stops. If the action opens nothing, the timer may never tick.
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f != form && f.Visible).ToList())
                {
                    Button yes = f.Controls.OfType<Button>().FirstOrDefault(b => b.Text.Replace("&", "") == "Yes");
                    if (yes != null) yes.PerformClick(); else f.Close();
                }
            };
            timer.Start();
            action();
            Application.DoEvents();
            timer.Stop();
            timer.Dispose();
        }

        public static IEnumerable<BarItem> BarItems(Form form)
        {
            // The form's bar manager is read from its private barManager field, and its Items are
            // returned as BarItems.
            return Field<BarManager>(form, "barManager").Items.Cast<BarItem>();
        }

        /// <summary>The bar item shown on the form's tool bars (or their drop-downs) with this caption.</summary>
        public static BarItem Shown(Form form, string caption)
        {
            // flat is declared null first so the lambda can call itself; it lists each tool strip
            // item followed by all items of its drop-downs, at any depth.
            Func<IEnumerable<ToolStripItem>, IEnumerable<ToolStripItem>> flat = null;
            flat = items => items.SelectMany(i => new[] { i }.Concat(i is ToolStripDropDownItem d ? flat(d.DropDownItems.Cast<ToolStripItem>()) : new ToolStripItem[0]));
            // Single throws unless exactly one item on all the form's tool strips has this
            // caption; the item's Tag must hold a BarItem, which is returned for the test to
            // click.
            return (BarItem)flat(All(form).OfType<ToolStrip>().SelectMany(s => s.Items.Cast<ToolStripItem>())).Single(i => i.Text == caption).Tag;
        }

        /// <summary>Runs the action; each modal window it opens is closed, and its caption (and message) returned.</summary>
        public static List<string> Closing(Action action)
        {
            // Each 100 ms tick records every visible modal form and closes it, so a window is
            // recorded once unless it opens again. The entry is the caption, plus ": " and the
            // private msgbox_text field's value when that form's class declares it. For example,
            // "Small problem: Please select an equipment item…" is a message box's caption and
            // text, while a plain "Preview" comes from a form without that field.
            var shown = new List<string>();
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal && f.Visible).ToList())
                {
                    FieldInfo text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
                    shown.Add(f.Text + (text == null ? "" : ": " + text.GetValue(f)));
                    f.Close();
                }
            };
            timer.Start();
            action();
            Application.DoEvents();
            timer.Stop();
            timer.Dispose();
            return shown;
        }
    }

    /// <summary>The editors and dialogs of 018, driven through their own controls over the stand-in database.</summary>
    [Collection("NorlaVio screens")]
    public class EditorTests
    {
        /// <summary>
        /// xUnit builds a new instance for every test, so each test starts logged in as the
        /// administrator.
        /// </summary>
        public EditorTests()
        {
            Screens.LogInAsAdmin();
        }

        [Fact]
        public void SupplierEditorSavesItsFieldsAndShowsThemAgain()
        {
            int id;
            // ID 0 opens the editor on a new record; after SaveRecord the record holds the ID the
            // database assigned.
            using (CRUDSupplier editor = new CRUDSupplier(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "edtSupplierCode").EditValue = "ACME";
                Screens.Find<TextEdit>(editor, "edtSupplierName").EditValue = "Acme Supplies";
                Screens.Find<TextEdit>(editor, "edtPhone").EditValue = "07 5555 0101";
                Assert.True(editor.SaveRecord());
                id = editor.Record.ID;
            }

            Supplier saved = Suppliers.FindByID(id);
            Assert.Equal("Acme Supplies", saved.SupplierName);
            // Active is never set in the editor, so this checks that a new supplier is saved
            // active by default.
            Assert.True(saved.Active);

            // Reopened on the saved ID, the editor shows the stored name, with its field read-only
            // until editing starts.
            using (CRUDSupplier editor = new CRUDSupplier(id))
            {
                editor.Show();
                TextEdit name = Screens.Find<TextEdit>(editor, "edtSupplierName");
                Assert.Equal("Acme Supplies", name.Text);
                Assert.True(name.Properties.ReadOnly);
            }
        }

        [Fact]
        public void PersonSavedWithoutACodeGetsTheInitialsOfTheName()
        {
            // A full GUID in the surname lets FindBy return this person alone.
            string surname = "Doe" + Guid.NewGuid().ToString("N");
            using (CRUDEmployee editor = new CRUDEmployee(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "txtFirstNames").EditValue = "Jane";
                Screens.Find<TextEdit>(editor, "txtSurname").EditValue = surname;
                Screens.Find<LookUpEdit>(editor, "xcbRole").EditValue = Roles.Find()[0].ID;
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }

            // No code was typed, so the saved code is the initials of "Jane" and "Doe…", that is
            // "JD".
            Assert.Equal("JD", Employees.FindBy(EmployeeFields.Surname, surname).Single().EmpCode);
        }

        [Fact]
        public void AssetEditedAfterItsFirstSaveIsUpdatedNotAddedAgain()
        {
            Customer owner = new Customer { MainName = "Owner", Active = true };
            Customers.Save(ref owner);
            // "P" plus 10 upper-case hex digits, an 11-character plant ID unique to this test.
            string plant = "P" + Guid.NewGuid().ToString("N").Substring(0, 10).ToUpper();
            using (CRUDEquipment editor = new CRUDEquipment(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "txtPlantID").EditValue = plant;
                Screens.Find<LookUpEdit>(editor, "xcbOwners").EditValue = owner.ID;
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
                Screens.Field<BarItem>(editor, "btnEdit").PerformClick();
                Screens.Find<TextEdit>(editor, "txtDescrip").EditValue = "Water cart";
                // The second Save follows Edit on the same editor; Single below fails if it
                // inserted another row with this plant ID.
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }

            Assert.Equal("Water cart", Equipments.FindBy(EquipmentFields.PlantID, plant).Single().Descrip);
        }

        [Fact]
        public void AssetServicesShadeTheServiceHoursPastTheDueHours()
        {
            // The service at 1300 hours lies past the last serviced hours plus the interval, 1000
            // + 250 = 1250, so its cell should be shaded.
            var rig = new Equipment { PlantID = "S" + Guid.NewGuid().ToString("N").Substring(0, 8), LastServicedHours = 1000, MaintIntervalHours = 250 };
            Assert.True(Equipments.Save(ref rig));
            var service = new EquipmentService { EquipID = rig.ID, ServiceName = "Oil change", ServiceHours = 1300 };
            Assert.True(EquipmentServices.Save(ref service));
            using (CRUDEquipment editor = new CRUDEquipment(rig.ID))
            {
                editor.Show();
                Screens.Field<DevExpress.XtraTab.XtraTabControl>(editor, "xtabEquipment").SelectedTabPage = Screens.Field<DevExpress.XtraTab.XtraTabPage>(editor, "xtabServicing");
                // The service grid contains one DataGridView, and each of its columns carries the
                // GridColumn in its Tag, which gives the index of the ServiceHours column.
                DataGridView cells = Screens.All(Screens.Field<GridControl>(editor, "xdgService")).OfType<DataGridView>().Single();
                int hours = cells.Columns.Cast<DataGridViewColumn>().Single(c => ((DevExpress.XtraGrid.Columns.GridColumn)c.Tag).FieldName == "ServiceHours").Index;
                // Formatting arguments for row 0 of that column with the value 1300. Invoking the
                // protected OnCellFormatting raises CellFormatting, so the form's handler colours
                // this style object, which the assertion then reads.
                var cell = new DataGridViewCellFormattingEventArgs(hours, 0, 1300, typeof(string), new DataGridViewCellStyle());
                typeof(DataGridView).GetMethod("OnCellFormatting", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(cells, new object[] { cell });
                Assert.Equal(System.Drawing.Color.Crimson, cell.CellStyle.BackColor);
            }
        }

        [Fact]
        public void AssetActivitiesTabListsTheActivitiesOfTheAsset()
        {
            var rig = new Equipment { PlantID = "A" + Guid.NewGuid().ToString("N").Substring(0, 8), Active = true };
            Assert.True(Equipments.Save(ref rig));
            // The activity is tied to the asset only by EquipID; the tab must list it as the
            // single entry.
            var activity = new Activity { ActivityDate = DateTime.Now, EquipID = rig.ID, Details = "Moved to site" };
            Assert.True(Activitys.Save(ref activity));
            using (CRUDEquipment editor = new CRUDEquipment(rig.ID))
            {
                editor.Show();
                Screens.Field<DevExpress.XtraTab.XtraTabControl>(editor, "xtabEquipment").SelectedTabPage = Screens.Field<DevExpress.XtraTab.XtraTabPage>(editor, "xtabActivities");
                // IsType also checks that the list holds Activity entities, not rows of another
                // type.
                Assert.Equal(activity.ID, Assert.IsType<Activity>(Assert.Single(Screens.Field<BindingSource>(editor, "bsActivities").List)).ID);
            }
        }

        [Fact]
        public void AssetServiceIsSavedOnlyOnceItsAssetIsChosen()
        {
            var rig = new Equipment { PlantID = "V" + Guid.NewGuid().ToString("N").Substring(0, 8), Descrip = "Loader", Active = true };
            Assert.True(Equipments.Save(ref rig));
            string name = "Grease " + Guid.NewGuid().ToString("N");
            using (CRUDEquipmentService editor = new CRUDEquipmentService(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "txtServiceName").EditValue = name;
                Screens.Find<SpinEdit>(editor, "spinServiceHours").EditValue = 250;
                // The first Save, with no asset chosen, must raise exactly this one message box
                // and store nothing; the box is closed by Closing.
                Assert.Equal(new[] { "Small problem: Please select an equipment item for this service to be based upon" },
                    Screens.Closing(() => Screens.Field<BarItem>(editor, "btnSave").PerformClick()));
                Assert.DoesNotContain(EquipmentServices.Find(), s => s.ServiceName == name);

                // Choosing the asset in the lookup is enough for the second Save to store the
                // service with that EquipID.
                Screens.Find<LookUpEdit>(editor, "xcbEquipments").EditValue = rig.ID;
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }
            Assert.Equal(rig.ID, EquipmentServices.Find().Single(s => s.ServiceName == name).EquipID);
        }

        [Fact]
        public void AssetServiceListsTheDocumentsOfTheAssetsType()
        {
            // The document is linked to the asset's type, not to the asset, so bsDocs must reach
            // it through the asset's EquipType.
            var type = new EquipmentType { Description = "Pump " + Guid.NewGuid().ToString("N").Substring(0, 8) };
            Assert.True(EquipmentTypes.Save(ref type));
            var rig = new Equipment { PlantID = "D" + Guid.NewGuid().ToString("N").Substring(0, 8), EquipType = type.ID, Active = true };
            Assert.True(Equipments.Save(ref rig));
            var ofType = new NorlaVio.BusinessEntities.DocManagement { DocTitle = "Type manual", EquipTypeID = type.ID };
            Assert.True(NorlaVio.BusinessLogicLayer.DocManagement.Save(ref ofType));
            // The second argument presets the new service's asset, which decides the documents
            // listed.
            using (CRUDEquipmentService editor = new CRUDEquipmentService(0, rig.ID))
            {
                editor.Show();
                Assert.Equal(ofType.ID, Assert.Single(Screens.Field<BindingSource>(editor, "bsDocs").List.Cast<NorlaVio.BusinessEntities.DocManagement>()).ID);
            }
        }

        [Fact]
        public void AssetServiceShowsTheJobItsJobButtonCreated()
        {
            var owner = new Customer { MainName = "Owner", Active = true };
            Assert.True(Customers.Save(ref owner));
            var rig = new Equipment { PlantID = "J" + Guid.NewGuid().ToString("N").Substring(0, 8), CustomerID = owner.ID, Active = true };
            Assert.True(Equipments.Save(ref rig));
            var service = new EquipmentService { EquipID = rig.ID, ServiceName = "Filter change" };
            Assert.True(EquipmentServices.Save(ref service));
            // This saved job is what the timer hands to the job editor the button opens.
            var made = new Job { JobNum = "S" + Guid.NewGuid().ToString("N").Substring(0, 8), Descrip = "Filter change" };
            Assert.True(Jobs.Save(ref made));
            // The job editor the button opens is left with the job saved in it.
            var timer = new Timer { Interval = 200 };
            // Every visible BaseJob form gets the saved job and is closed; ticks only come while
            // the button's handler holds the job editor open in a modal loop.
            timer.Tick += (s, e) =>
            {
                foreach (BaseJob job in Application.OpenForms.OfType<BaseJob>().Where(f => f.Visible).ToList())
                {
                    job.Job = made;
                    job.Close();
                }
            };
            using (CRUDEquipmentService editor = new CRUDEquipmentService(service.ID))
            {
                editor.Show();
                timer.Start();
                Screens.Field<SimpleButton>(editor, "btnJob").PerformClick();
                // Dispose stops the timer before the assertion.
                timer.Dispose();
                // The lookup must now show the job number of the job the job editor returned.
                Assert.Equal(made.JobNum, Screens.Find<LookUpEdit>(editor, "xcbJobNum").Text);
            }
        }

        [Fact]
        public void PersonEditorShowsTheHoursWorkedReport()
        {
            var person = new Employee { EmpCode = "H" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Hours", Surname = "Worker", Active = true };
            Assert.True(Employees.Save(ref person));
            using (NorlaVio.CRUDEmployee editor = new NorlaVio.CRUDEmployee(person.ID))
            {
                editor.Show();
                // The Hours Worked item is found by its tool strip caption. Its report must open
                // exactly one modal window captioned "Preview", without a message part, and
                // nothing else.
                Assert.Equal(new[] { "Preview" }, Screens.Closing(() => Screens.Shown(editor, "Hours Worked").PerformClick()));
            }
        }

        [Fact]
        public void PersonEditorKeepsThePostalAddressApartFromTheStreetAddress()
        {
            var person = new Employee { EmpCode = "A" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Post", FirstNames = "Pat", Surname = "Poster", Active = true, Sex = "M", RoleID = Roles.Find()[0].ID, Address = "1 Main St", PostalAddress = "PO Box 5" };
            Assert.True(Employees.Save(ref person));
            using (NorlaVio.CRUDEmployee editor = new NorlaVio.CRUDEmployee(person.ID))
            {
                editor.Show();
                Assert.Equal("PO Box 5", Screens.Find<TextEdit>(editor, "txtPostalAddress").Text);
                // Edit and Save with nothing changed; the reload below checks that this save still
                // keeps the postal address apart from the street address.
                Screens.Field<BarItem>(editor, "btnEdit").PerformClick();
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }

            Assert.Equal("PO Box 5", Employees.FindByID(person.ID).PostalAddress);
        }

        /// <summary>The focused row of a grid view, found by its ID.</summary>
        private static void FocusID(GridView view, int id)
        {
            // Scans row handles 0 to RowCount - 1 for the row whose ID cell equals id; Single
            // throws if the ID is absent or repeated. Convert.ToInt32 accepts whatever numeric
            // type the cell holds.
            view.FocusedRowHandle = Enumerable.Range(0, view.RowCount).Single(h => Convert.ToInt32(view.GetRowCellValue(h, "ID")) == id);
        }

        [Fact]
        public void ProjectEditorPutsTheChosenAssetAndPersonOnTheProject()
        {
            // One 8-digit tag names every record of this test.
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            var rig = new Equipment { PlantID = "R" + tag, Descrip = "Drill rig", Active = true };
            Assert.True(Equipments.Save(ref rig));
            var hand = new Employee { EmpCode = "H" + tag, AKA = "Hand " + tag, Surname = "Hand", Active = true };
            Assert.True(Employees.Save(ref hand));
            var client = new Customer { MainName = "Client " + tag };
            Assert.True(Customers.Save(ref client));
            var project = new Project { ProjectNum = "P" + tag, Description = "Bridge works", ClientID = client.ID };
            Assert.True(Projects.Save(ref project));

            using (CRUDProject editor = new CRUDProject(project.ID))
            {
                editor.Show();
                var tabs = Screens.Field<DevExpress.XtraTab.XtraTabControl>(editor, "xtabProjects");
                // Add Machinery opens the asset list for the project: a double-click puts the asset on it, Close shows it.
                tabs.SelectedTabPage = Screens.Field<DevExpress.XtraTab.XtraTabPage>(editor, "xtabEquipment");
                // The click returns with the asset list still open, so that list is modeless and
                // can be found in OpenForms.
                Screens.Field<SimpleButton>(editor, "btnAddMachinery").PerformClick();
                BrowseAssets assets = Application.OpenForms.OfType<BrowseAssets>().Single();
                FocusID(Screens.Field<GridView>(assets, "gvw"), rig.ID);
                // Raises DoubleClick on the list's first DataGridView, with the asset's row
                // focused, as a user double-click would.
                typeof(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance)
                    .Invoke(Screens.All(assets).OfType<DataGridView>().First(), new object[] { EventArgs.Empty });
                Screens.Field<BarItem>(assets, "btnClose").PerformClick();
                // The project's machinery list must now hold this one asset.
                Assert.Equal(rig.ID, Assert.IsType<Equipment>(Assert.Single(Screens.Field<BindingSource>(editor, "bsEquipment").List)).ID);

                // Add Employees: the person chosen in the dialog joins the project's staff.
                var timer = new Timer { Interval = 100 };
                // Each tick focuses the person's row in the Add Employees dialog's only grid and
                // presses its Add button. Ticks come while the dialog is open under the
                // btnAddEmployees click.
                timer.Tick += (s, e) =>
                {
                    foreach (AddProjectEmployees dialog in Application.OpenForms.OfType<AddProjectEmployees>().ToList())
                    {
                        FocusID((GridView)Screens.All(dialog).OfType<GridControl>().Single().MainView, hand.ID);
                        Screens.All(dialog).OfType<SimpleButton>().Single(b => b.Text == "Add").PerformClick();
                    }
                };
                timer.Start();
                // The People tab is selected before the click, as a user would.
                tabs.SelectedTabPage = Screens.Field<DevExpress.XtraTab.XtraTabPage>(editor, "xtabPeople");
                Screens.Field<SimpleButton>(editor, "btnAddEmployees").PerformClick();
                timer.Stop();
                timer.Dispose();
                Assert.Equal(hand.ID, Assert.IsType<Employee>(Assert.Single(Screens.Field<BindingSource>(editor, "bsEmployees").List)).ID);
            }
            // The two link tables must hold one row each for the project, so both choices were
            // saved, not only shown.
            Assert.Equal(rig.ID, Assert.Single(ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, project.ID)).EquipID);
            Assert.Equal(hand.ID, Assert.Single(ProjectEmployees.FindBy(ProjectEmployeeFields.ProjectID, project.ID)).EmpID);
        }

        [Fact]
        public void ProjectScheduledWithItsTasksKeepsItsIdAndNumberOnTheForm()
        {
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            var boss = new Employee { EmpCode = "B" + tag, AKA = "Boss " + tag, Surname = "Boss", Active = true };
            Assert.True(Employees.Save(ref boss));
            var client = new Customer { MainName = "Client " + tag };
            Assert.True(Customers.Save(ref client));
            // The project is given a supervisor, a client, an order date and a target date before
            // scheduling.
            var project = new Project { ProjectNum = "P" + tag, Description = "Road works", ClientID = client.ID, Supervisor = boss.ID, PODate = DateTime.Today, TargetCompletion = DateTime.Today.AddMonths(1) };
            Assert.True(Projects.Save(ref project));

            using (CRUDProject editor = new CRUDProject(project.ID))
            {
                editor.Show();
                // Scheduling asks for confirmation, which is answered Yes.
                Screens.ClickAnsweringYes(editor, "btnSchedule");
                // After scheduling, the form's project must still carry the same ID and number.
                Assert.Equal(project.ID, editor.Project.ID);
                Assert.Equal(project.ProjectNum, editor.Project.ProjectNum);
            }
        }

        [Fact]
        public void TimesheetActivityIsPickedFromTheChargeRatesThatTheProjectCostsReadIt()
        {
            var rate = new ProjectChargeRate { RateName = "Slinger " + Guid.NewGuid().ToString("N").Substring(0, 8), ChargeRate = 25 };
            Assert.True(ProjectChargeRates.Save(ref rate));
            using (CRUDTimeSheetActivity editor = new CRUDTimeSheetActivity(0, 0, 0))
            {
                editor.Show();
                LookUpEdit activity = Screens.Find<LookUpEdit>(editor, "edtActivityID");
                // The lookup shows RateName for a charge rate's ID, so its list is filled from the
                // project charge rates.
                activity.EditValue = rate.ID;
                Assert.Equal(rate.RateName, activity.Text);
            }
        }

        [Fact]
        public void ActivityTypeIsPickedFromTheActivityTypes()
        {
            var type = new ActivityType { Description = "Site visit " + Guid.NewGuid().ToString("N").Substring(0, 8) };
            Assert.True(ActivityTypes.Save(ref type));
            using (CRUDActivity editor = new CRUDActivity(0))
            {
                editor.Show();
                LookUpEdit types = Screens.Find<LookUpEdit>(editor, "xcbActivityTypes");
                // Setting the ID must show the type's Description, so the lookup is filled from
                // the activity types.
                types.EditValue = type.ID;
                Assert.Equal(type.Description, types.Text);
            }
        }

        [Fact]
        public void CardDetailsOfferTheActiveCustomers()
        {
            var customer = new Customer { MainName = "Card holder " + Guid.NewGuid().ToString("N").Substring(0, 6), Active = true };
            Assert.True(Customers.Save(ref customer));
            using (CRUDCCDetails editor = new CRUDCCDetails(0))
            {
                editor.Show();
                // The customer was just saved active, so the card editor's customer list must
                // include its ID.
                Assert.Contains(customer.ID, Screens.Field<BindingSource>(editor, "bsCustomers").List.Cast<Customer>().Select(c => c.ID));
            }
        }

        [Fact]
        public void RiskAssessmentShowsItsRatingAndSavesTheEditedOne()
        {
            var assessment = new RiskAssessment { AssessmentDate = DateTime.Today, RiskScore = 12 };
            Assert.True(RiskAssessments.Save(ref assessment));
            using (CRUDRiskAssessment editor = new CRUDRiskAssessment(assessment.ID))
            {
                editor.Show();
                SpinEdit rating = Screens.Find<SpinEdit>(editor, "spinRiskRating");
                // RiskScore 12 must appear as the rating; the spin edit's Value is decimal, so
                // 12m.
                Assert.Equal(12m, rating.Value);
                Screens.Field<BarItem>(editor, "btnEdit").PerformClick();
                // The rating can only be changed after Edit, and the value set here must become
                // the stored RiskScore.
                rating.EditValue = 16m;
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }
            Assert.Equal(16m, RiskAssessments.FindByID(assessment.ID).RiskScore);
        }

        [Fact]
        public void BodyLocationDropsARegionUntickedAgain()
        {
            using (CRUDIncident incident = new CRUDIncident(0))
            {
                // Each region is written as "; " and its name, so this text has Facial and
                // Acromial Front ticked.
                incident.txtBodyLocation.Text = "; Facial; Acromial Front";
                // The regions form is built over the incident editor and reads its ticks from that
                // text.
                using (var regions = new NorlaVio.UserInterface.Incident(incident))
                {
                    regions.Show();
                    Assert.True(Screens.Field<CheckEdit>(regions, "chkAcromialFront").Checked);
                    Screens.Field<CheckEdit>(regions, "chkFacial").Checked = false;
                    Screens.Field<CheckEdit>(regions, "chkPectoral").Checked = true;
                    // Closing writes the ticks back: Facial is removed and Pectoral is added after
                    // Acromial Front.
                    regions.Close();
                }
                Assert.Equal("; Acromial Front; Pectoral", incident.txtBodyLocation.Text);
            }
        }

        [Fact]
        public void PurchaseOrderForAStockItemStartsWithItsLineAndTotalsIt()
        {
            Supplier supplier = new Supplier { SupplierName = "Parts Co", Active = true };
            Suppliers.Save(ref supplier);
            StockItem filter = new StockItem { Description = "Oil filter", SupplierID = supplier.ID, ProductCost = 12.50m, SupplierItemCode = "OF-1" };
            StockItems.Save(ref filter);

            // A new order for supplier and stock item with quantity 4: 4 × 12.50 gives the 50 line
            // and order totals checked below.
            using (CRUDPurchaseOrder editor = new CRUDPurchaseOrder(0, supplier.ID, filter.ID, 4))
            {
                editor.Show();
                // A PO number is assigned as soon as the editor opens, before any save.
                Assert.False(string.IsNullOrEmpty(editor.Record.PONumber));
                Assert.True(editor.SaveRecord());
                // Saving again totals the lines and adds no second line.
                Assert.True(editor.SaveRecord());

                // Single fails if either save added a second line for the stock item.
                List<PurchaseOrderItem> lines = PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, editor.Record.ID);
                PurchaseOrderItem line = Assert.Single(lines);
                Assert.Equal(filter.ID, line.ProductID);
                Assert.Equal(50m, line.ItemTotal);
                Assert.Equal(50m, PurchaseOrders.FindByID(editor.Record.ID).OrderTotal);
                Assert.Equal(supplier.ID, PurchaseOrders.FindByID(editor.Record.ID).SupplierID);
                // The form's grid must show that one line too.
                Assert.Single(Screens.Rows(editor));
            }
        }

        [Fact]
        public void QuoteLineKeepsItsTotalAndTheQuoteSumsTheLines()
        {
            using (CRUDQuote editor = new CRUDQuote(0))
            {
                editor.Show();
                // Lines of 1 × 1250 and 10 × 95.50, that is 1250 + 955 = 2205, the quote value
                // checked below.
                AddQuoteLine(editor, "1", "1250");
                // Lets queued messages from the first line run before Add is pressed again.
                Application.DoEvents();
                AddQuoteLine(editor, "10", "95.50");
                Assert.True(editor.SaveRecord());
                Assert.Equal(2205m, Quotes.FindByID(editor.Quote.ID).QuoteValue);
            }
        }

        [Fact]
        public void QuoteIsUsableAgainAfterItsStockListIsClosed()
        {
            using (CRUDQuote editor = new CRUDQuote(0))
            {
                editor.Show();
                var timer = new Timer { Interval = 200 };
                timer.Tick += (s, e) =>
                {
                    // Closes each visible stock list while the button's handler has it open.
                    foreach (var stock in Application.OpenForms.OfType<BrowseStockItems>().Where(f => f.Visible).ToList())
                        Screens.Field<BarItem>(stock, "btnClose").PerformClick();
                };
                timer.Start();
                Screens.All(editor).OfType<SimpleButton>().First(b => b.Text == "Add Stock Items...").PerformClick();
                timer.Dispose();
                // The quote must be enabled again once its stock list is gone.
                Assert.True(editor.Enabled);
            }
        }

        /// <summary>Presses the quote's Add, types the line into its editor and saves it.</summary>
        private static void AddQuoteLine(CRUDQuote quote, string quantity, string cost)
        {
            // Each tick fills and saves every visible quote-line editor and closes it; the ticks
            // come while Add's handler keeps that editor open. Stop follows once Add's click
            // returns.
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                foreach (var line in Application.OpenForms.OfType<CRUDLookup<QuoteItem>>().Where(f => f.Visible).ToList())
                {
                    Screens.Find<TextEdit>(line, "edtQuantity").Text = quantity;
                    Screens.Find<TextEdit>(line, "edtItemCost").Text = cost;
                    line.SaveRecord();
                    line.Close();
                }
            };
            timer.Start();
            Screens.All(quote).OfType<SimpleButton>().First(b => b.Text == "Add").PerformClick();
            timer.Stop();
            timer.Dispose();
        }

        /// <summary>Clicks the box of a date editor, as a user ticks or unticks it.</summary>
        private static void ClickDateBox(CRUDOpportunity editor, string name)
        {
            // The DateEdit holds one DateTimePicker; the left-button press is raised on it at 8
            // pixels from its left edge and half its height.
            DateTimePicker picker = Screens.Find<DateEdit>(editor, name).Controls.OfType<DateTimePicker>().Single();
            // OnMouseDown raises the control's MouseDown handlers directly rather than sending a
            // mouse message.
            typeof(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(picker, new object[] { new MouseEventArgs(MouseButtons.Left, 1, 8, picker.Height / 2, 0) });
        }

        [Fact]
        public void OpportunityKeepsTheVisitDateTickedAndDropsItUnticked()
        {
            string type = "Visit " + Guid.NewGuid().ToString("N");
            using (CRUDOpportunity editor = new CRUDOpportunity(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "txtOpportunityType").EditValue = type;
                // One click ticks the date, which is then saved as today.
                ClickDateBox(editor, "dateVisitDate");
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }
            Opportunity saved = Opportunitys.FindBy(OpportunityFields.OpportunityType, type).Single();
            Assert.Equal(DateTime.Today, saved.VisitDate.Date);

            using (CRUDOpportunity editor = new CRUDOpportunity(saved.ID))
            {
                editor.Show();
                Screens.Field<BarItem>(editor, "btnEdit").PerformClick();
                // The second click, after Edit, unticks the date.
                ClickDateBox(editor, "dateVisitDate");
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }
            // An unticked visit date must be stored and read back as DateTime.MinValue.
            Assert.Equal(DateTime.MinValue, Opportunitys.FindByID(saved.ID).VisitDate);
        }

        [Fact]
        public void ContactAndOpportunitySavedFromTheCustomerShowInTheShownTab()
        {
            Customer customer = new Customer { MainName = "Customer " + Guid.NewGuid().ToString("N").Substring(0, 6) };
            Customers.Save(ref customer);
            var timer = new Timer { Interval = 100 };
            // Stands in for the user in both editors the customer form opens. The contact gets a
            // name and is saved and closed; the opportunity gets a type and this customer and is
            // saved with its own button.
            timer.Tick += (s, e) =>
            {
                foreach (CRUDContact d in Application.OpenForms.OfType<CRUDContact>().Where(f => f.Visible).ToList())
                {
                    Screens.Find<TextEdit>(d, "edtAKA").EditValue = "Jane Doe";
                    d.SaveRecord();
                    d.Close();
                }
                foreach (CRUDOpportunity d in Application.OpenForms.OfType<CRUDOpportunity>().Where(f => f.Visible).ToList())
                {
                    Screens.Find<TextEdit>(d, "txtOpportunityType").EditValue = "Pump upgrade";
                    Screens.Find<LookUpEdit>(d, "xcbCustomers").EditValue = customer.ID;
                    Screens.Field<BarItem>(d, "btnSave").PerformClick();
                }
            };
            // The timer runs for the whole using block, so it answers each editor the customer
            // form opens.
            timer.Start();
            using (CRUDCustomer editor = new CRUDCustomer(customer.ID))
            {
                editor.Show();
                var tabs = Screens.Field<DevExpress.XtraTab.XtraTabControl>(editor, "xTabCustomers");
                tabs.SelectedTabPage = Screens.Field<DevExpress.XtraTab.XtraTabPage>(editor, "xtabContacts");
                Screens.Field<BarItem>(editor, "btnAddContact").PerformClick();
                // After the contact editor closes, the contacts tab must list the saved contact as
                // its only entry.
                Assert.Equal("Jane Doe", ((Contact)Assert.Single(Screens.Field<BindingSource>(editor, "bsContacts").List)).AKA);

                // A double-click on the empty opportunity grid opens a new opportunity.
                tabs.SelectedTabPage = Screens.Field<DevExpress.XtraTab.XtraTabPage>(editor, "xtabOpportunities");
                // The opportunity grid holds one DataGridView, and the double-click is raised on
                // it directly through the protected OnDoubleClick.
                DataGridView rows = Screens.All(Screens.Field<GridControl>(editor, "xdgOpportunities")).OfType<DataGridView>().Single();
                typeof(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(rows, new object[] { EventArgs.Empty });
                Assert.Equal("Pump upgrade", ((Opportunity)Assert.Single(Screens.Field<BindingSource>(editor, "bsOpportunities").List)).OpportunityType);
            }
            timer.Stop();
            timer.Dispose();
        }

        [Fact]
        public void ProcessJobPartsRaisesOneOrderPerSupplierForTheJob()
        {
            Supplier first = new Supplier { SupplierName = "First", Active = true };
            Supplier second = new Supplier { SupplierName = "Second", Active = true };
            Suppliers.Save(ref first);
            Suppliers.Save(ref second);
            StockItem a = new StockItem { Description = "Belt", SupplierID = first.ID, ProductCost = 10m, ReOrderQty = 3 };
            StockItem b = new StockItem { Description = "Hose", SupplierID = first.ID, ProductCost = 2m };
            StockItem c = new StockItem { Description = "Pump", SupplierID = second.ID, ProductCost = 100m, ReOrderQty = 1 };
            StockItems.Save(ref a);
            StockItems.Save(ref b);
            StockItems.Save(ref c);

            // Belt appears twice and belongs to the first supplier with Hose; Pump belongs to the
            // second. 4242 is the job given to every order.
            using (ProcessJobParts dialog = new ProcessJobParts(new List<StockItem> { a, b, c, a }, 4242))
            {
                dialog.Show();
                // Orders are grouped by supplier, so two suppliers give two orders.
                List<PurchaseOrder> orders = dialog.CreatePurchaseOrders();

                Assert.Equal(2, orders.Count);
                Assert.All(orders, o => Assert.Equal(4242, PurchaseOrders.FindByID(o.ID).JobID));
                PurchaseOrder firstOrder = orders.Single(o => o.SupplierID == first.ID);
                // Belt's repeat adds no line: the first order holds one Belt line and one Hose
                // line.
                Assert.Equal(2, PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, firstOrder.ID).Count);
                // Belt: its re-order quantity of 3; hose: no re-order quantity, so one.
                Assert.Equal(32m, PurchaseOrders.FindByID(firstOrder.ID).OrderTotal);
                // 3 × 10 + 1 × 2 = 32 for the first order; Belt's on-order quantity is 3, not 6,
                // despite its repeat.
                Assert.Equal(3m, StockItems.FindByID(a.ID).OnOrderQty);
                Assert.Equal(1m, StockItems.FindByID(b.ID).OnOrderQty);
            }
        }

        [Fact]
        public void DocumentFileIsDeletedFromItsFolderOnlyOnceTheDatabaseHoldsACopy()
        {
            NorlaVio.BusinessEntities.Doc_Prefs prefs = NorlaVio.BusinessLogicLayer.Doc_Prefs.FindByID(1);
            // The stored preference and the global flag are kept so the finally block can put both
            // back.
            bool delete = prefs.DeleteFileFromFolder, express = GlobalVars.gboolSQLExpress;
            prefs.DeleteFileFromFolder = true;
            // Deleting the file from its folder after saving is switched on for this test.
            NorlaVio.BusinessLogicLayer.Doc_Prefs.Save(ref prefs);
            // The finally block restores both settings even when an assertion fails, so later
            // tests see the original ones.
            try
            {
                foreach (bool sqlExpress in new[] { true, false })
                {
                    // Both database modes are tried in one test, each with its own file.
                    GlobalVars.gboolSQLExpress = sqlExpress;
                    string file = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Manual " + Guid.NewGuid().ToString("N") + ".txt");
                    System.IO.File.WriteAllText(file, "Pump manual");
                    using (CRUDDoc editor = new CRUDDoc(0))
                    {
                        editor.Show();
                        // The dialog's file name, the path box and the title are set directly, so
                        // no file dialog opens.
                        Screens.Field<OpenFileDialog>(editor, "ofdDocs").FileName = file;
                        Screens.Field<ButtonEdit>(editor, "btnDocPath").Text = file;
                        Screens.Field<TextEdit>(editor, "txtTitle").Text = System.IO.Path.GetFileName(file);
                        Screens.Field<BarItem>(editor, "btnSave").PerformClick();
                    }
                    var saved = NorlaVio.BusinessLogicLayer.DocManagement.FindBy(DocManagementFields.DocTitle, System.IO.Path.GetFileName(file)).Single();
                    // On SQL Express the database keeps no copy, so the file is the only one.
                    Assert.Equal(sqlExpress, System.IO.File.Exists(file));
                    Assert.Equal(sqlExpress, saved.DocBlob == null);
                    // Removes the file where it was kept; File.Delete does nothing if it is
                    // already gone.
                    System.IO.File.Delete(file);
                }
            }
            finally
            {
                GlobalVars.gboolSQLExpress = express;
                prefs.DeleteFileFromFolder = delete;
                NorlaVio.BusinessLogicLayer.Doc_Prefs.Save(ref prefs);
            }
        }

        [Fact]
        public void DocumentFileWithNoExtensionGivesItsWholeNameAsTheTitle()
        {
            // A name with no extension, made unique by a GUID.
            string file = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Manual" + Guid.NewGuid().ToString("N"));
            System.IO.File.WriteAllText(file, "Pump manual");
            using (CRUDDoc editor = new CRUDDoc(0))
            {
                editor.Show();
                // The dialog is preset to this file, so pressing Open picks it.
                Screens.Field<OpenFileDialog>(editor, "ofdDocs").FileName = file;
                // The file dialog opens on the file; its Open button picks it.
                using (var timer = new Timer { Interval = 200 })
                {
                    // Each tick presses Open on every visible modal form, ignoring the & in the
                    // button text.
                    timer.Tick += (s, e) =>
                    {
                        foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal && f.Visible).ToList())
                            Screens.All(f).OfType<Button>().First(b => b.Text.Replace("&", "") == "Open").PerformClick();
                    };
                    timer.Start();
                    // Raises the path box's Click through the protected OnClick, which opens the
                    // file dialog.
                    typeof(Control).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(Screens.Field<ButtonEdit>(editor, "btnDocPath"), new object[] { EventArgs.Empty });
                }
                // With no extension the whole file name becomes the title and the file type stays
                // empty.
                Assert.Equal(System.IO.Path.GetFileName(file), Screens.Field<TextEdit>(editor, "txtTitle").Text);
                Assert.Equal("", Screens.Field<TextEdit>(editor, "txtFileType").Text);
            }
            System.IO.File.Delete(file);
        }

        [Fact]
        public void DocumentWithNoStoredCopyIsEmailedToItsPersonAndCustomerWithoutFailing()
        {
            var person = new Employee { EmpCode = "D" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Reader", Surname = "Reader", Active = true };
            Assert.True(Employees.Save(ref person));
            var customer = new Customer { MainName = "Reader Pty Ltd", Active = true };
            Assert.True(Customers.Save(ref customer));
            // No DocBlob is set, so the document has no stored copy, but it is linked to both a
            // person and a customer.
            var doc = new NorlaVio.BusinessEntities.DocManagement { DocTitle = "Policy", EmployeeID = person.ID, CustomerID = customer.ID, DocUsed = true };
            Assert.True(NorlaVio.BusinessLogicLayer.DocManagement.Save(ref doc));
            using (CRUDDoc editor = new CRUDDoc(doc.ID))
            {
                editor.Show();
                // Emailing to everyone must raise no modal window at all.
                Assert.Empty(Screens.Closing(() => Screens.Field<BarItem>(editor, "btnEmailAll").PerformClick()));
            }
        }

        [Fact]
        public void NewDocumentSavedWithNoFileChosenIsSavedWithNoStoredCopy()
        {
            string title = "Note " + Guid.NewGuid().ToString("N");
            using (CRUDDoc editor = new CRUDDoc(0))
            {
                editor.Show();
                Screens.Field<TextEdit>(editor, "txtTitle").Text = title;
                // Saved with a title only and no file chosen.
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }
            // The saved document must have a null DocBlob.
            Assert.Null(NorlaVio.BusinessLogicLayer.DocManagement.FindBy(DocManagementFields.DocTitle, title).Single().DocBlob);
        }

        [Fact]
        public void TimesheetClosedUnsavedRaisesNoShiftHoursWarning()
        {
            // The compliance emails and shift hours are kept so the finally block can restore
            // them.
            var wap = NorlaVio.BusinessLogicLayer.WAP_Sys.FindByID(1);
            var ops = NorlaVio.BusinessLogicLayer.Operations_Prefs.FindByID(1);
            string compliance = wap.ComplianceEmails;
            decimal shift = ops.ShiftHours;
            // Compliance emails and an 8-hour shift are set before the timesheet opens.
            wap.ComplianceEmails = "safety@example.com";
            ops.ShiftHours = 8;
            NorlaVio.BusinessLogicLayer.WAP_Sys.Save(ref wap);
            NorlaVio.BusinessLogicLayer.Operations_Prefs.Save(ref ops);
            try
            {
                // A new timesheet with ID 0, closed before anything is entered or saved.
                CRUD1Timesheet editor = new CRUD1Timesheet(0);
                editor.Show();
                // Closing it unsaved must raise no modal window, so no shift-hours warning
                // appears.
                Assert.Empty(Screens.Closing(() => Screens.Field<BarItem>(editor, "btnClose").PerformClick()));
            }
            finally
            {
                wap.ComplianceEmails = compliance;
                ops.ShiftHours = shift;
                NorlaVio.BusinessLogicLayer.WAP_Sys.Save(ref wap);
                NorlaVio.BusinessLogicLayer.Operations_Prefs.Save(ref ops);
            }
        }
    }
}
