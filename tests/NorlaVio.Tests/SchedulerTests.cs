/*
 * Drives the scheduling forms in-process. Each test first saves its own records through the
 * business-logic classes, with GUID-derived names so that lookups by name match one row. It then
 * opens a form and calls Application.DoEvents so the form lays out and loads. After that it reads
 * or drives the slot grid that Slots finds. Editors opened by a double click are answered by a 200
 * ms WinForms timer that polls Application.OpenForms, because the invoked double click returns
 * only after the editor is done. Outcomes are checked by reading storage back once the form is
 * disposed.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraScheduler;
using DevExpress.XtraScheduler.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using Xunit;
using static NorlaVio.Tests.Screens;

namespace NorlaVio.Tests
{
    /// <summary>
    /// The scheduling screens under Xvfb against the SQL Server stand-in: the work schedule (Scheduler) booking a person
    /// on an empty slot, the roster schedule (ManageRosters) laid out from its resources, scrolled and switched between
    /// its views, the roster wizard (CRRoster) finished on its last page, and the asset and project schedules as views
    /// of the editors' bookings.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class SchedulerTests
    {
        /// <summary>
        /// xUnit builds a new instance for every test method, so this runs before each test: the
        /// database is started and administrator permissions with security level 5 are set on the
        /// globals the screens read.
        /// </summary>
        public SchedulerTests()
        {
            Database.Start();
            GlobalVars.gcEffectivePermissions = Permissions.Administrator;
            GlobalVars.gintSecurityLevel = 5;
        }

        /// <summary>The slot grid of the form's scheduler and the row of the resource (person, asset, project).</summary>
        private static DataGridView Slots(Form form, string resource, out int row)
        {
            // Single throws unless the form holds exactly one scheduler and that scheduler exactly
            // one grid, so a layout change fails here rather than later.
            SchedulerControl scheduler = All(form).OfType<SchedulerControl>().Single();
            DataGridView slots = All(scheduler).OfType<DataGridView>().Single();
            // Column 0 holds the resource names. Single throws if the name is missing or listed
            // twice, which is why callers use GUID-suffixed names. The (string) cast fails if a
            // name cell holds anything but a string or null.
            row = Enumerable.Range(0, slots.RowCount).Single(r => (string)slots[0, r].Value == resource);
            return slots;
        }

        [Fact]
        public void WorkScheduleSavesABookingMadeOnAnEmptySlot()
        {
            // Eight hex characters from a new GUID keep EmpCode and AKA unique per run. The AKA is
            // the label the resource row is found by.
            var employee = new Employee { EmpCode = "E" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Aka " + Guid.NewGuid().ToString("N").Substring(0, 8), Surname = "Jones", FirstNames = "Ann", Active = true };
            // employee.ID is read later, so Save is expected to fill it in through the ref
            // parameter.
            Assert.True(Employees.Save(ref employee));
            string subject = "Pump service " + Guid.NewGuid().ToString("N").Substring(0, 6);
            int row;

            using (var form = new Scheduler())
            {
                form.Show();
                Application.DoEvents();
                // The new employee must appear among the resource filter's items before its row is
                // looked up.
                Assert.Contains(employee.AKA, All(form).OfType<ResourcesCheckedListBoxControl>().Single().Items.Cast<string>());
                DataGridView slots = Slots(form, employee.AKA, out row);

                // The tick returns until a visible form captioned "Appointment" exists, then stops
                // the timer first so a later tick cannot fill the editor a second time. It sets
                // the control named Subject, searched recursively, and clicks the editor's accept
                // button.
                var timer = new Timer { Interval = 200 };
                timer.Tick += (s, e) =>
                {
                    Form editor = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Text == "Appointment" && f.Visible);
                    if (editor == null) return;
                    timer.Stop();
                    editor.Controls.Find("Subject", true).Single().Text = subject;
                    ((Button)editor.AcceptButton).PerformClick();
                };
                timer.Start();
                // Selecting the cell first keeps the grid's current cell the same as the cell
                // named in the event arguments below.
                slots.CurrentCell = slots[3, row];
                // OnCellDoubleClick is protected, so reflection raises CellDoubleClick as a user's
                // double click would. The timer handles the editor while this call is running.
                typeof(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance | BindingFlags.NonPublic)
                    .Invoke(slots, new object[] { new DataGridViewCellEventArgs(3, row) });
                // If no editor ever appeared, the timer simply ends here and the lookup by subject
                // below finds nothing.
                timer.Dispose();
            }

            // Assert.Single also proves the editor saved exactly one booking with this subject.
            Booking saved = Assert.Single(Bookings.FindBy(BookingFields.Subject, subject));
            Assert.Equal(employee.ID, saved.ResourceID);
            // Column 3 is expected to be two days after today (column 1 being today), so the
            // booking starts at midnight of Today.AddDays(2).
            Assert.Equal(DateTime.Today.AddDays(2), saved.StartTime);
            // A fresh form must show the subject in the same cell, so the grid is filled from
            // storage and not only from the earlier form's state.
            using (var form = new Scheduler())
            {
                form.Show();
                Application.DoEvents();
                Assert.Equal(subject, Slots(form, employee.AKA, out row)[3, row].Value);
            }
        }

        [Fact]
        public void WorkScheduleEditOfAJobBookingKeepsItsCustomerAndJob()
        {
            var employee = new Employee { EmpCode = "E" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Aka " + Guid.NewGuid().ToString("N").Substring(0, 8), Surname = "Jones", FirstNames = "Ann", Active = true };
            Assert.True(Employees.Save(ref employee));
            // The booking falls on day two, 9 to 10 a.m., in the cell double-clicked below, so the
            // double click opens this existing booking rather than a new one.
            var booking = new Booking { ResourceID = employee.ID, CustomerID = 7, JobID = 9, Subject = "Pump", Description = "Service", StartTime = DateTime.Today.AddDays(2).AddHours(9), EndTime = DateTime.Today.AddDays(2).AddHours(10) };
            Assert.True(Bookings.Save(ref booking));
            string subject = "Pump overhaul " + Guid.NewGuid().ToString("N").Substring(0, 6);
            int row;

            using (var form = new Scheduler())
            {
                form.Show();
                Application.DoEvents();
                DataGridView slots = Slots(form, employee.AKA, out row);

                var timer = new Timer { Interval = 200 };
                timer.Tick += (s, e) =>
                {
                    Form editor = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Text == "Appointment" && f.Visible);
                    if (editor == null) return;
                    timer.Stop();
                    editor.Controls.Find("Subject", true).Single().Text = subject;
                    ((Button)editor.AcceptButton).PerformClick();
                };
                timer.Start();
                slots.CurrentCell = slots[3, row];
                typeof(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance | BindingFlags.NonPublic)
                    .Invoke(slots, new object[] { new DataGridViewCellEventArgs(3, row) });
                timer.Dispose();
            }

            // ScheduleID was filled by Save. Only the subject is changed in the editor, so
            // customer 7 and job 9 must come through the edit unchanged.
            Booking saved = Bookings.FindByID(booking.ScheduleID);
            Assert.Equal(subject, saved.Subject);
            Assert.Equal(7, saved.CustomerID);
            Assert.Equal(9, saved.JobID);
        }

        [Fact]
        public void RosterScheduleLaysOutItsScheduleTreeAndCaptions()
        {
            using (var form = new ManageRosters())
            {
                // With the window in Normal state, the size checks below apply to the form's
                // normal size.
                form.WindowState = FormWindowState.Normal;
                form.Show();
                Application.DoEvents();
                Assert.Equal("Roster Schedule", form.Text);
                Control schedule = All(form).OfType<SchedulerControl>().Single();
                Assert.Equal(DockStyle.Fill, schedule.Dock);
                Assert.True(schedule.Width > 400 && schedule.Height > 400);
                Assert.Equal(DockStyle.Fill, All(form).OfType<ResourcesTree>().Single().Dock);
                // barManager is a private field, read by reflection. Every item on it must carry a
                // caption other than the empty string.
                var bars = (BarManager)typeof(ManageRosters).GetField("barManager", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(form);
                Assert.All(bars.Items.Cast<BarItem>(), i => Assert.NotEqual("", i.Caption));
            }
        }

        [Fact]
        public void RosterScheduleViewItemSwitchesTheView()
        {
            using (var form = new ManageRosters())
            {
                form.Show();
                Application.DoEvents();
                // The toolbar's last items may sit in its overflow, outside the form's controls.
                List<RadioButton> views = All(form).OfType<ToolStrip>().SelectMany(t => t.Items.OfType<ToolStripControlHost>())
                    .SelectMany(h => All(h.Control)).OfType<RadioButton>().ToList();
                // Exactly five radio buttons in this order, so index 3 below is Month.
                Assert.Equal(new[] { "Day", "Work Week", "Week", "Month", "Timeline" }, views.Select(v => v.Text));
                // Each button must lie wholly inside its parent's client area, i.e. not be
                // clipped.
                Assert.All(views, v => Assert.True(v.Parent.ClientRectangle.Contains(v.Bounds)));
                views[3].PerformClick();
                Assert.Equal(SchedulerViewType.Month, All(form).OfType<SchedulerControl>().Single().ActiveViewType);
            }
        }

        [Fact]
        public void RosterScheduleShowsTheLinesOfTodaysRosterAndScrollsToNextWeek()
        {
            // Surname only, no first names: the row is still found by its AKA.
            var employee = new Employee { EmpCode = "R" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Crew " + Guid.NewGuid().ToString("N").Substring(0, 8), Surname = "Roe", Active = true };
            Assert.True(Employees.Save(ref employee));
            // Day 0 falls in the first range shown; day 8 is reached only after the scroll below.
            foreach (int day in new[] { 0, 8 })
            {
                // As the roster wizard writes them: the crew name (none), the shift and the roster name, a line each.
                var roster = new Roster { RosterName = "Week", EmployeeID = employee.ID, RosterDate = DateTime.Today.AddDays(day), StartTime = DateTime.Today.AddDays(day), EndTime = DateTime.Today.AddDays(day), Subject = " \nDAY \nWeek " + day };
                Assert.True(Rosters.Save(ref roster));
            }
            int row;

            using (var form = new ManageRosters())
            {
                form.Show();
                Application.DoEvents();
                DataGridView slots = Slots(form, employee.AKA, out row);
                // Column 1 is today, so day 0's roster lines appear there verbatim.
                Assert.Equal(" \nDAY \nWeek 0", slots[1, row].Value);
                // Taller than its three lines, which leaves room for the cell's borders.
                Assert.True(slots.Rows[row].Height > TextRenderer.MeasureText(" \nDAY \nWeek 0", slots.Font).Height, "row height " + slots.Rows[row].Height);
                // The dates scrollbar is the scheduler's one direct HScrollBar child.
                HScrollBar dates = All(form).OfType<SchedulerControl>().Single().Controls.OfType<HScrollBar>().Single();
                // The assertion below expects one LargeChange to move seven days. Column 1 goes
                // from today to today+7, so day 8 lands in column 2.
                dates.Value += dates.LargeChange;
                // Slots is called again so the row index is found afresh after the scroll.
                Assert.Equal(" \nDAY \nWeek 8", Slots(form, employee.AKA, out row)[2, row].Value);
            }
        }

        [Fact]
        public void RosterWizardFinishesOnItsLastPage()
        {
            // A shift from 7:00 to 15:00 today.
            var shift = new Shift { ShiftName = "Day " + Guid.NewGuid().ToString("N").Substring(0, 6), ShiftStart = DateTime.Today.AddHours(7), ShiftEnd = DateTime.Today.AddHours(15), Active = true };
            Assert.True(Shifts.Save(ref shift));
            var employee = new Employee { EmpCode = "E" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Aka " + Guid.NewGuid().ToString("N").Substring(0, 8), Surname = "Smith", FirstNames = "Bo", Active = true };
            Assert.True(Employees.Save(ref employee));

            // Screens.Field reads the wizard's non-public editors by name. The spin edit is given
            // a decimal, 1m, for one day.
            using (var form = new CRRoster(0))
            {
                form.Show();
                Application.DoEvents();
                // Buttons are found by exact text; Single throws if a page shows none or two with
                // that text.
                Func<string, Button> button = text => All(form).OfType<Button>().Single(b => b.Text == text);
                Screens.Field<SpinEdit>(form, "spinNumDays").EditValue = 1m;
                Screens.Field<DateEdit>(form, "dteStartDate").EditValue = DateTime.Today;
                Screens.Field<LookUpEdit>(form, "xcbEmployees").EditValue = employee.ID;
                // The first Next > builds the per-day page, whose editors have names ending in
                // Day1, Day2 and so on.
                button("Next >").PerformClick();
                BaseEdit day = All(form).OfType<BaseEdit>().Single(c => c.Name.EndsWith("Day1"));
                // No label on that page may overlap the day editor.
                Assert.DoesNotContain(day.Parent.Controls.OfType<LabelControl>(), l => l.Bounds.IntersectsWith(day.Bounds));
                day.EditValue = shift.ID;
                button("Next >").PerformClick();
                Application.DoEvents();
                // The third page's confirmation label must be visible.
                Assert.Contains(All(form).OfType<Label>(), l => l.Visible && l.Text == "You have successfully setup your roster. Click Finish to view the roster.");
                button("Finish").PerformClick();
                // Finish must close and dispose the wizard.
                Assert.True(form.IsDisposed);
            }
            // One day rostered means exactly one roster row for the employee, carrying the chosen
            // shift.
            Assert.Equal(shift.ID, Assert.Single(Rosters.FindBy(RosterFields.EmployeeID, employee.ID)).ShiftID);
        }

        [Fact]
        public void RosterWizardGoneBackToSavesEveryDayOfTheNewLength()
        {
            var shift = new Shift { ShiftName = "Day " + Guid.NewGuid().ToString("N").Substring(0, 6), ShiftStart = DateTime.Today.AddHours(7), ShiftEnd = DateTime.Today.AddHours(15), Active = true };
            Assert.True(Shifts.Save(ref shift));
            var employee = new Employee { EmpCode = "E" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Aka " + Guid.NewGuid().ToString("N").Substring(0, 8), Surname = "Smith", FirstNames = "Bo", Active = true };
            Assert.True(Employees.Save(ref employee));

            using (var form = new CRRoster(0))
            {
                form.Show();
                Application.DoEvents();
                Func<string, Button> button = text => All(form).OfType<Button>().Single(b => b.Text == text);
                Screens.Field<SpinEdit>(form, "spinNumDays").EditValue = 1m;
                Screens.Field<DateEdit>(form, "dteStartDate").EditValue = DateTime.Today;
                Screens.Field<LookUpEdit>(form, "xcbEmployees").EditValue = employee.ID;
                button("Next >").PerformClick();
                // Going back and raising the length to 2 days means the day page must now offer
                // both Day1 and Day2 editors.
                button("< Back").PerformClick();
                Screens.Field<SpinEdit>(form, "spinNumDays").EditValue = 2m;
                button("Next >").PerformClick();
                // ToList takes the editors before any value is set, so the walk over the control
                // tree is finished before editing.
                foreach (BaseEdit day in All(form).OfType<BaseEdit>().Where(c => c.Name.EndsWith("Day1") || c.Name.EndsWith("Day2")).ToList())
                    day.EditValue = shift.ID;
                // The assertion after disposal expects exactly two rosters for the employee, both
                // with the shift.
                button("Next >").PerformClick();
            }
            Assert.Equal(new[] { shift.ID, shift.ID }, Rosters.FindBy(RosterFields.EmployeeID, employee.ID).Select(r => r.ShiftID));
        }

        [Fact]
        public void AssetAndProjectSchedulesShowTheEditorsBookingsAndTakeNoEntry()
        {
            // One tag makes the rig's PlantID, the task's details and the project number unique to
            // this run.
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            DateTime tomorrow = DateTime.Today.AddDays(1);
            var rig = new Equipment { PlantID = "R" + tag, Descrip = "Drill rig", Active = true };
            Assert.True(Equipments.Save(ref rig));
            // As the task editor writes it: its details, no job number.
            var task = new Task { Details = "Service " + tag, EquipID = rig.ID, StartDateTime = tomorrow.AddHours(8), EndDateTime = tomorrow.AddHours(12) };
            Assert.True(Tasks.Save(ref task));
            var project = new Project { ProjectNum = "P" + tag, Description = "Bridge works" };
            Assert.True(Projects.Save(ref project));
            // As the project editor's Schedule writes it: keyed to the project.
            var booking = new ProjectBooking { ResourceID = project.ID, JobID = project.ID, Subject = project.ProjectNum, StartTime = tomorrow, EndTime = tomorrow.AddHours(12), AllDay = true };
            Assert.True(ProjectBookings.Save(ref booking));

            // Each form is paired with the lane its booking should appear in: the asset schedule
            // by PlantID, the project schedule by project number.
            foreach (var (form, lane) in new (Form, string)[] { (new AssetScheduler(), rig.PlantID), (new ProjectScheduler(), project.ProjectNum) })
                using (form)
                {
                    form.Show();
                    Application.DoEvents();
                    int row;
                    DataGridView slots = Slots(form, lane, out row);
                    // Column 2 is tomorrow. The asset lane shows the task's details, and the
                    // project lane shows the project number used as the booking's subject.
                    Assert.Equal(lane == rig.PlantID ? task.Details : project.ProjectNum, slots[2, row].Value);
                    // The tick closes every visible "Appointment" form and records that one
                    // appeared. Column 2 holds the booking and column 4 an empty slot, and neither
                    // may open an editor.
                    bool offered = false;
                    var timer = new Timer { Interval = 200 };
                    timer.Tick += (s, e) => { foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Text == "Appointment" && f.Visible).ToList()) { offered = true; f.Close(); } };
                    timer.Start();
                    // A double click on the booking or on an empty slot.
                    foreach (int slot in new[] { 2, 4 })
                        typeof(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance | BindingFlags.NonPublic)
                            .Invoke(slots, new object[] { new DataGridViewCellEventArgs(slot, row) });
                    // The timer is disposed before the form, so no tick runs on a closed form.
                    timer.Dispose();
                    Assert.False(offered, form.Text + " offered to enter or change a booking");
                }
        }

        [Fact]
        public void WorkScheduleResourceFiltersWorkOnTheScheduleShown()
        {
            // Both resource filters must be bound to the very SchedulerControl shown, not to
            // another instance.
            using (var form = new Scheduler())
            {
                form.Show();
                Application.DoEvents();
                SchedulerControl shown = All(form).OfType<SchedulerControl>().Single();
                Assert.Same(shown, All(form).OfType<ResourcesComboBoxControl>().Single().SchedulerControl);
                Assert.Same(shown, All(form).OfType<ResourcesCheckedListBoxControl>().Single().SchedulerControl);
            }
        }
    }
}
