using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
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
using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;

namespace NorlaVio.Tests
{
    /// <summary>The browse lists of 018, opened as the main window opens them, over the stand-in database.</summary>
    [Collection("NorlaVio screens")]
    public class BrowseTests
    {
        public BrowseTests()
        {
            Screens.LogInAsAdmin();
        }

        [Fact]
        public void LookupListShowsItsTableAndDeletesTheChosenRowAfterAsking()
        {
            // The GUID suffix keeps the description apart from pay types left by earlier runs.
            PayType cash = new PayType { Description = "Cash " + System.Guid.NewGuid().ToString("N"), Deposit = true };
            PayTypes.Save(ref cash);

            using (BrowsePayTypes list = new BrowsePayTypes())
            {
                list.Show();
                IList rows = Screens.Rows(list);
                // The list shows the whole table, so its row count must match a fresh
                // PayTypes.Find().
                Assert.Equal(PayTypes.Find().Count, rows.Count);
                Assert.Contains(rows.Cast<PayType>(), p => p.ID == cash.ID && p.Deposit);

                // The new pay type's index in the bound list is used as the grid row handle, which
                // relies on the view keeping the rows in list order, unsorted and ungrouped.
                Screens.Field<GridView>(list, "gvw").FocusedRowHandle = rows.Cast<PayType>().ToList().FindIndex(p => p.ID == cash.ID);
                Screens.ClickAnsweringYes(list, "btnDelete");
                // Deletion is checked both in the table and in a fresh read of the grid rows, so
                // the list must reload itself after deleting.
                Assert.Null(PayTypes.FindByID(cash.ID));
                Assert.DoesNotContain(Screens.Rows(list).Cast<PayType>(), p => p.ID == cash.ID);
            }
        }

        [Fact]
        public void AssetListDeletesTheFocusedAssetAfterAsking()
        {
            Equipment rig = new Equipment { PlantID = "D" + Guid.NewGuid().ToString("N").Substring(0, 8) };
            Assert.True(Equipments.Save(ref rig));

            using (BrowseEquip2 list = new BrowseEquip2("EQUIP"))
            {
                list.Show();
                GridView view = Screens.Field<GridView>(list, "gvw");
                // RowOf finds the asset by its ID column, so the test does not depend on where the
                // grid places the new row.
                view.FocusedRowHandle = RowOf(view, rig.ID);
                // The delete handler is private, so it is called by reflection with a null sender
                // and null event args; the handler must therefore use neither.
                MethodInfo delete = typeof(BrowseEquip2).GetMethod("btnDelete_ItemClick", BindingFlags.NonPublic | BindingFlags.Instance);
                Screens.AnsweringYes(list, () => delete.Invoke(list, new object[] { null, null }));
            }
            // Checked after the window is disposed, against the table alone.
            Assert.Null(Equipments.FindByID(rig.ID));
        }

        [Fact]
        public void SettingAllChargeRatesStoresTheListedRatesOnEachAsset()
        {
            EquipmentChargeRate rate = new EquipmentChargeRate { ChargeName = "Wet hire " + Guid.NewGuid().ToString("N"), ChargingRate = 95.5m };
            Assert.True(EquipmentChargeRates.Save(ref rate));
            // ChargeRate1 starts at -1 so that the first slot cannot match a stored rate by
            // chance.
            Equipment rig = new Equipment { PlantID = "R" + Guid.NewGuid().ToString("N").Substring(0, 8), ChargeRate1 = -1 };
            Assert.True(Equipments.Save(ref rig));

            using (BrowseEquipmentChargeRates list = new BrowseEquipmentChargeRates())
            {
                list.Show();
                Screens.ClickAnsweringYes(list, "btnSetRates");
            }
            // Only as many slots as there are rates are compared, up to the asset's eight: with
            // three rates, slots 1 to 3 must equal them in Find order and slots 4 to 8 go
            // unchecked.
            var rates = EquipmentChargeRates.Find().Take(8).Select(r => r.ChargingRate).ToList();
            Equipment saved = Equipments.FindByID(rig.ID);
            decimal[] slots = { saved.ChargeRate1, saved.ChargeRate2, saved.ChargeRate3, saved.ChargeRate4, saved.ChargeRate5, saved.ChargeRate6, saved.ChargeRate7, saved.ChargeRate8 };
            Assert.Equal(rates, slots.Take(rates.Count));
        }

        [Fact]
        public void TaskListShowsJobTasksOrProjectTasks()
        {
            // One task carries only a JobID and the other only a ProjectID; the flag given to
            // BrowseTasks chooses which kind a list shows, and neither list may show the other
            // kind.
            Task jobTask = new Task { JobID = 7001, Details = "job task" };
            Task projectTask = new Task { ProjectID = 7002, Details = "project task" };
            Tasks.Save(ref jobTask);
            Tasks.Save(ref projectTask);

            using (BrowseTasks jobTasks = new BrowseTasks(true))
            using (BrowseTasks projectTasks = new BrowseTasks(false))
            {
                jobTasks.Show();
                projectTasks.Show();
                var jobRows = Screens.Rows(jobTasks).Cast<Task>().ToList();
                var projectRows = Screens.Rows(projectTasks).Cast<Task>().ToList();
                Assert.Contains(jobRows, t => t.ID == jobTask.ID);
                Assert.DoesNotContain(jobRows, t => t.ID == projectTask.ID);
                Assert.Contains(projectRows, t => t.ID == projectTask.ID);
                Assert.DoesNotContain(projectRows, t => t.ID == jobTask.ID);
            }
        }

        [Fact]
        public void CustomerListHidesInactiveCustomersUntilAskedFor()
        {
            Customer active = new Customer { MainName = "Active Pty Ltd", Active = true };
            Customer inactive = new Customer { MainName = "Closed Pty Ltd", Active = false };
            Customers.Save(ref active);
            Customers.Save(ref inactive);

            using (BrowseCustomers list = new BrowseCustomers())
            {
                list.Show();
                Assert.Contains(Screens.Rows(list).Cast<Customer>(), c => c.ID == active.ID);
                Assert.DoesNotContain(Screens.Rows(list).Cast<Customer>(), c => c.ID == inactive.ID);

                // The bar item is found by its caption; Single throws unless exactly one
                // BarEditItem has it.
                BarEditItem showInactive = Screens.BarItems(list).OfType<BarEditItem>().Single(i => i.Caption == "Show inactive");
                // Setting EditValue must reload the list on its own, as no refresh is called
                // before the rows are read again.
                showInactive.EditValue = true;
                Assert.Contains(Screens.Rows(list).Cast<Customer>(), c => c.ID == inactive.ID);
            }
        }

        /// <summary>
        /// Adds a job status as Control Files > Jobs > Job Status does: New, the editor's fields, Save. Its ID is a free
        /// status number below 300, as the job list shows only those unless All Jobs is ticked.
        /// </summary>
        internal static BE.JobStatuses AddJobStatus(string name)
        {
            // Takes the lowest unused ID from 1 to 299: with 1, 2 and 4 taken it gives 3. First
            // throws once all 299 are in use.
            int id = Enumerable.Range(1, 299).Except(BLL.JobStatuses.Find().Select(s => s.ID)).First();
            // The two arrays pair up by index, and each field name picks the editor's TextEdit
            // named edt plus that name; for example, edtStatusCode gets S followed by the ID.
            string[] fields = { "ID", "StatusCode", "JobStatus", "BackColor1", "BackColor2", "ForeColor", "Font" };
            string[] values = { id.ToString(), "S" + id, name, "LightBlue", "White", "Black", "Tahoma" };
            using (BrowseJobStatuses list = new BrowseJobStatuses())
            {
                list.Show();
                // Pumps pending messages so the list window finishes loading before New is
                // pressed.
                Application.DoEvents();
                // The timer is armed before the click because the code expects PerformClick to
                // return only after the editor has closed, as the timer is disposed right after
                // it. Filling, saving and closing the editor therefore happen in the timer's
                // ticks, which keep firing while the editor runs.
                var timer = new Timer { Interval = 200 };
                timer.Tick += (s, e) =>
                {
                    var editor = Application.OpenForms.OfType<CRUDLookup<BE.JobStatuses>>().FirstOrDefault();
                    // With no editor open yet, the handler waits for the next tick, 200 ms on.
                    // Stop comes only once an editor is found, so the fields are filled for one
                    // editor only.
                    if (editor == null) return;
                    timer.Stop();
                    for (int i = 0; i < fields.Length; i++) Screens.Find<TextEdit>(editor, "edt" + fields[i]).EditValue = values[i];
                    editor.SaveRecord();
                    editor.Close();
                };
                timer.Start();
                Screens.Field<BarItem>(list, "btnNew").PerformClick();
                timer.Dispose();
            }
            // The status is read back from the table, so callers check what was stored rather than
            // what was typed.
            return BLL.JobStatuses.FindByID(id);
        }

        private static Job NewJob(int status)
        {
            // Both JobNum and Descrip carry GUID text, so each job can be told apart in the grid
            // and in the CSV export.
            Job job = new Job { JobNum = "J" + Guid.NewGuid().ToString("N").Substring(0, 6), Descrip = "Pump service " + Guid.NewGuid().ToString("N"), JobStatus = status };
            Assert.True(Jobs.Save(ref job));
            return job;
        }

        private static int RowOf(GridView view, int id)
        {
            // Walks the row handles 0 to RowCount - 1 and reads each ID cell. Single throws when
            // the ID is absent or shown twice, so a test fails on a grid that did not load the
            // row.
            return Enumerable.Range(0, view.RowCount).Single(h => Convert.ToInt32(view.GetRowCellValue(h, "ID")) == id);
        }

        [Fact]
        public void JobStatusListSavesEachNewStatusWithItsIdAndColoursAndRefusesOneWithNoId()
        {
            BE.JobStatuses first = AddJobStatus("Open"), second = AddJobStatus("Waiting on parts");

            Assert.Equal("Open", first.JobStatus);
            Assert.Equal("Waiting on parts", second.JobStatus);
            // Colours and font are checked on the second status, showing that a later add through
            // the editor also stores them.
            Assert.Equal(new[] { "LightBlue", "White", "Black", "Tahoma" }, new[] { second.BackColor1, second.BackColor2, second.ForeColor, second.Font });

            // The data layer finds no status with an ID of 0 or less, so Preferences would insert it again on each save.
            using (var list = new BrowseJobStatuses())
            using (var editor = (CRUDLookup<BE.JobStatuses>)typeof(BrowseJobStatuses).GetMethod("CreateEditor", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(list, new object[] { 0 }))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "edtJobStatus").EditValue = "No ID";
                // The save must show exactly this one message and no other.
                Assert.Equal(new[] { "Small problem: The Job Status could not be saved." }, Screens.Closing(() => editor.SaveRecord()));
            }
            // Whatever the editor did, the table must hold no status with an ID of 0 or less.
            Assert.DoesNotContain(BLL.JobStatuses.Find(), s => s.ID <= 0);
        }

        [Fact]
        public void JobListShowsTheSavedJobsWithTheirStatuses()
        {
            BE.JobStatuses open = AddJobStatus("Open"), waiting = AddJobStatus("Waiting on parts");
            Job first = NewJob(open.ID), second = NewJob(waiting.ID);

            using (BrowseJobs2 list = new BrowseJobs2())
            {
                list.Show();
                // The job grid lives in the window's ucBrowseJobs control, so its fields are
                // looked up there, not on the form.
                GridView view = Screens.Field<GridView>(list.ucBrowseJobs, "gvwJobs");
                // Cells are read from the first DataGridView in the window, using the GridView's
                // row handle as the row index, which assumes both show the rows in the same order.
                DataGridView cells = Screens.All(list).OfType<DataGridView>().First();
                // FormattedValue is what the cell displays, so the status column must show the
                // status name, not its number.
                int status = cells.Columns.Cast<DataGridViewColumn>().Single(c => c.HeaderText == "JobStatus").Index;
                Assert.Equal("Open", cells.Rows[RowOf(view, first.ID)].Cells[status].FormattedValue);
                Assert.Equal("Waiting on parts", cells.Rows[RowOf(view, second.ID)].Cells[status].FormattedValue);
            }
        }

        [Fact]
        public void DoubleClickedJobOpensInTheJobEditorWithItsValues()
        {
            // Status 0 is used where the job's status plays no part.
            Job job = NewJob(0);

            using (BrowseJobs2 list = new BrowseJobs2())
            {
                list.Show();
                GridView view = Screens.Field<GridView>(list.ucBrowseJobs, "gvwJobs");
                view.FocusedRowHandle = RowOf(view, job.ID);
                // OnDoubleClick is protected on Control, so it is invoked by reflection on the
                // grid to raise the same event a user's double-click would.
                typeof(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance)
                    .Invoke(Screens.All(list).OfType<DataGridView>().First(), new object[] { EventArgs.Empty });
            }
            // The editor outlives the disposed list. The last BaseJob in Application.OpenForms is
            // taken as the one just opened, and the using closes it when done.
            using (BaseJob editor = Application.OpenForms.OfType<BaseJob>().Last())
            {
                Assert.Equal(job.JobNum, Screens.Field<TextEdit>(editor, "txtJobNum").Text);
                Assert.Equal(job.Descrip, Screens.Field<MemoEdit>(editor, "memoDescription").Text);
            }
        }

        /// <summary>
        /// Types a name in the window's layout picker (its list box is made to take new text, as the real one does)
        /// and presses its save button; returns the names the picker then lists.
        /// </summary>
        private static List<string> SaveLayoutAs(Form form, string name)
        {
            // The picker is a LookUpEdit hosted in a ToolStrip item, either as the hosted control
            // or inside it; Single requires exactly one per window.
            LookUpEdit picker = Screens.All(form).OfType<ToolStrip>().SelectMany(s => s.Items.OfType<ToolStripControlHost>())
                .SelectMany(h => new[] { h.Control }.Concat(Screens.All(h.Control))).OfType<LookUpEdit>().Single();
            ComboBox box = Screens.All(picker).OfType<ComboBox>().Single();
            // A DropDownList box only takes text that matches an item, so the style is switched to
            // DropDown before typing a new name.
            box.DropDownStyle = ComboBoxStyle.DropDown;
            box.Text = name;
            Screens.All(picker).OfType<Button>().Single().PerformClick();
            // Names are read from the picker's BindingSource right after the click, so the save
            // itself must refresh the list.
            return ((BindingSource)picker.Properties.DataSource).List.Cast<Layout>().Select(l => l.LayoutName).ToList();
        }

        [Fact]
        public void LayoutSavedWithTheLayoutPickersSaveButtonIsListedInThePickerAtOnce()
        {
            // The flag is static and seen by later tests, so its old value is kept and put back in
            // finally whatever fails.
            bool saveLayouts = GlobalVars.gboolSaveLayouts;
            GlobalVars.gboolSaveLayouts = true;
            try
            {
                // Seven windows are each shown, given a unique layout name and disposed in turn;
                // the window's type name goes into the failure message so a failure shows which
                // one.
                foreach (Form form in new Form[] { new BrowseDocManagements(), new BrowseTimeSheetActivitys(), new BrowseJobs2(), new BrowseAssets(), new BrowsePreStarts(), new BrowseProjects(), new BrowseStockItems() })
                {
                    using (form)
                    {
                        form.Show();
                        string name = "Wide " + Guid.NewGuid().ToString("N").Substring(0, 6);
                        Assert.True(SaveLayoutAs(form, name).Contains(name), form.GetType().Name);
                    }
                }
            }
            finally
            {
                GlobalVars.gboolSaveLayouts = saveLayouts;
            }
        }

        [Fact]
        public void MapShowsEveryListedAssetWithCoordinates()
        {
            // Latitude and Longtitude are strings; the map is expected to list each point as
            // latitude and longitude joined by a comma with no space.
            Equipment rig = new Equipment { PlantID = "MAP1", Latitude = "-33.86", Longtitude = "151.20" };
            Equipment grader = new Equipment { PlantID = "MAP2", Latitude = "-33.90", Longtitude = "151.25" };
            Equipments.Save(ref rig);
            Equipments.Save(ref grader);

            using (BrowseAssets list = new BrowseAssets())
            {
                list.Show();
                Screens.Field<BarItem>(list, "btnMap").PerformClick();
                // Exactly one Map window must be open, and the using closes it.
                using (Form map = Application.OpenForms.OfType<NorlaVio.UserInterface.Maps.Map>().Single())
                {
                    ListBox points = Screens.Field<ListBox>(map, "lstPoints");
                    Assert.Contains("-33.86,151.20", points.Items.Cast<string>());
                    Assert.Contains("-33.90,151.25", points.Items.Cast<string>());
                }
            }
        }

        [Fact]
        public void JobListExportsACsvOfCommaSeparatedFields()
        {
            Job job = NewJob(0);
            using (BrowseJobs2 list = new BrowseJobs2())
            {
                list.Show();
                // Only the text before the first colon is compared, so whatever the message adds
                // after one goes unchecked.
                Assert.Equal(new[] { "Export completed !" }, Screens.Closing(() => list.ucBrowseJobs.btnExport_ItemClick(null, null)).Select(m => m.Split(':')[0]));
            }
            // The file name joins year, month and day without padding, so month 3 and day 5 end in
            // 35. The path is built with a backslash.
            string csv = string.Format("{0}\\Jobs {1}{2}{3}.csv", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day);
            // The line holding the job number is split on commas, and the description must come
            // out as one whole field; its GUID text holds no comma that could split it.
            Assert.Contains(job.Descrip, File.ReadAllLines(csv).Single(l => l.Contains(job.JobNum)).Split(','));
        }

        [Fact]
        public void RefreshOnReturnShowsTheJobAsSavedWhenItsEditorCloses()
        {
            Job job = NewJob(0);
            using (BrowseJobs2 list = new BrowseJobs2())
            {
                list.Show();
                GridView view = Screens.Field<GridView>(list.ucBrowseJobs, "gvwJobs");
                view.FocusedRowHandle = RowOf(view, job.ID);
                typeof(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance)
                    .Invoke(Screens.All(list).OfType<DataGridView>().First(), new object[] { EventArgs.Empty });
                // The job is saved while its editor is open, as the editor's Save does.
                job.Descrip = "Seals replaced " + job.JobNum;
                Assert.True(Jobs.Save(ref job));
                Application.OpenForms.OfType<BaseJob>().Last().Close();
                // The grid is read right after the editor closes, with no explicit refresh, so the
                // list must reload when its editor closes.
                Assert.Equal(job.Descrip, view.GetRowCellValue(RowOf(view, job.ID), "Descrip"));
            }
        }

        [Fact]
        public void AssetListRefreshOnReturnShowsTheAssetAsSavedWhenItsEditorCloses()
        {
            Equipment rig = new Equipment { PlantID = "R" + Guid.NewGuid().ToString("N").Substring(0, 8), Descrip = "Loader", Active = true };
            Assert.True(Equipments.Save(ref rig));
            using (BrowseAssets list = new BrowseAssets())
            {
                list.Show();
                // Refresh on return is switched on through its bar item before the editor is
                // opened.
                Screens.Field<DevExpress.XtraBars.BarEditItem>(list, "barReturnRefresh").EditValue = true;
                GridView view = Screens.Field<GridView>(list, "gvw");
                view.FocusedRowHandle = RowOf(view, rig.ID);
                typeof(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance)
                    .Invoke(Screens.All(list).OfType<DataGridView>().First(), new object[] { EventArgs.Empty });
                rig.Descrip = "Loader serviced";
                Assert.True(Equipments.Save(ref rig));
                Application.OpenForms.OfType<CRUDEquipment>().Last().Close();
                Assert.Equal(rig.Descrip, view.GetRowCellValue(RowOf(view, rig.ID), "Descrip"));
            }
        }
    }
}
