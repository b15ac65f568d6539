using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraBars;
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
    /// on an empty slot, and the roster schedule (ManageRosters) laid out from its resources.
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
    }
}
