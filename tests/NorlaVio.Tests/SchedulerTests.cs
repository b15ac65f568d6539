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

namespace NorlaVio.Tests
{
    /// <summary>
    /// The scheduling screens under Xvfb against the SQL Server stand-in: the work schedule (Scheduler) booking a person
    /// on an empty slot, the roster schedule (ManageRosters) laid out from its resources and switched between its views,
    /// and the roster wizard (CRRoster) finished on its last page.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class SchedulerTests
    {
        public SchedulerTests()
        {
            Database.Start();
            GlobalVars.gcEffectivePermissions = Permissions.Administrator;
            GlobalVars.gintSecurityLevel = 5;
        }

        private static IEnumerable<Control> All(Control parent)
        {
            foreach (Control c in parent.Controls)
            {
                yield return c;
                foreach (Control child in All(c)) yield return child;
            }
        }

        /// <summary>The slot grid of the form's scheduler and the row of the person.</summary>
        private static DataGridView Slots(Scheduler form, string person, out int row)
        {
            var scheduler = (SchedulerControl)typeof(Scheduler).GetField("schedulerControl", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(form);
            DataGridView slots = All(scheduler).OfType<DataGridView>().Single();
            row = Enumerable.Range(0, slots.RowCount).Single(r => (string)slots[0, r].Value == person);
            return slots;
        }

        [Fact]
        public void WorkScheduleSavesABookingMadeOnAnEmptySlot()
        {
            var employee = new Employee { EmpCode = "E" + Guid.NewGuid().ToString("N").Substring(0, 8), AKA = "Aka " + Guid.NewGuid().ToString("N").Substring(0, 8), Surname = "Jones", FirstNames = "Ann", Active = true };
            Assert.True(Employees.Save(ref employee));
            string subject = "Pump service " + Guid.NewGuid().ToString("N").Substring(0, 6);
            int row;

            using (var form = new Scheduler())
            {
                form.Show();
                Application.DoEvents();
                Assert.Contains(employee.AKA, All(form).OfType<ResourcesCheckedListBoxControl>().Single().Items.Cast<string>());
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

            Booking saved = Assert.Single(Bookings.FindBy(BookingFields.Subject, subject));
            Assert.Equal(employee.ID, saved.ResourceID);
            Assert.Equal(DateTime.Today.AddDays(2), saved.StartTime);
            using (var form = new Scheduler())
            {
                form.Show();
                Application.DoEvents();
                Assert.Equal(subject, Slots(form, employee.AKA, out row)[3, row].Value);
            }
        }

        [Fact]
        public void RosterScheduleLaysOutItsScheduleTreeAndCaptions()
        {
            using (var form = new ManageRosters())
            {
                form.WindowState = FormWindowState.Normal;
                form.Show();
                Application.DoEvents();
                Assert.Equal("Roster Schedule", form.Text);
                Control schedule = All(form).OfType<SchedulerControl>().Single();
                Assert.Equal(DockStyle.Fill, schedule.Dock);
                Assert.True(schedule.Width > 400 && schedule.Height > 400);
                Assert.Equal(DockStyle.Fill, All(form).OfType<ResourcesTree>().Single().Dock);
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
                Assert.Equal(new[] { "Day", "Work Week", "Week", "Month", "Timeline" }, views.Select(v => v.Text));
                Assert.All(views, v => Assert.True(v.Parent.ClientRectangle.Contains(v.Bounds)));
                views[3].PerformClick();
                Assert.Equal(SchedulerViewType.Month, All(form).OfType<SchedulerControl>().Single().ActiveViewType);
            }
        }

        [Fact]
        public void RosterWizardFinishesOnItsLastPage()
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
                BaseEdit day = All(form).OfType<BaseEdit>().Single(c => c.Name.EndsWith("Day1"));
                Assert.DoesNotContain(day.Parent.Controls.OfType<LabelControl>(), l => l.Bounds.IntersectsWith(day.Bounds));
                day.EditValue = shift.ID;
                button("Next >").PerformClick();
                Application.DoEvents();
                Assert.Contains(All(form).OfType<Label>(), l => l.Visible && l.Text == "You have successfully setup your roster. Click Finish to view the roster.");
                button("Finish").PerformClick();
                Assert.True(form.IsDisposed);
            }
            Assert.Equal(shift.ID, Assert.Single(Rosters.FindBy(RosterFields.EmployeeID, employee.ID)).ShiftID);
        }
    }
}
