/*
 * Opens CRUDSOP and works its client lookup and its training grid through the controls inside
 * them. It then checks what reached the database or which dialog opened. Each test saves its own
 * records under unique names, so rows from other tests or runs cannot match. All walks the whole
 * control tree depth first, which finds editors nested inside panels and inside the DevExpress
 * controls.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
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
    /// <summary>
    /// The SOP screen (CRUDSOP) under Xvfb against the SQL Server stand-in: its client lookup and its training grid,
    /// driven as a user does.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class LookupAndGridTests
    {
        public LookupAndGridTests()
        {
            Database.Start();
            // Gives administrator rights, so the screen's permission checks do not stop the tests.
            GlobalVars.gcEffectivePermissions = Permissions.Administrator;
        }

        private static string Unique(string prefix)
        {
            // Eight hex characters of a new GUID, for example "Client 3fa85f64".
            return prefix + Guid.NewGuid().ToString("N").Substring(0, 8);
        }

        private static IEnumerable<Control> All(Control parent)
        {
            foreach (Control c in parent.Controls)
            {
                yield return c;
                // Yields each control before its children, one level at a time.
                foreach (Control child in All(c)) yield return child;
            }
        }

        private static Customer NewCustomer()
        {
            var customer = new Customer { MainName = Unique("Client ") };
            // Save fills in the new ID through the ref argument.
            Assert.True(Customers.Save(ref customer));
            return customer;
        }

        [Fact]
        public void ClientPickedInTheLookupIsSavedWithTheSop()
        {
            Customer first = NewCustomer(), second = NewCustomer();
            var sop = new SOP { Title = Unique("SOP "), ClientID = first.ID };
            Assert.True(SOPs.Save(ref sop));

            using (var form = new CRUDSOP(sop.ID))
            {
                form.Show();
                Application.DoEvents();
                // The client lookup is told apart from other lookups by its display member.
                LookUpEdit client = All(form).OfType<LookUpEdit>().Single(l => l.Properties.DisplayMember == "MainName");
                Assert.Equal(first.MainName, client.Text);

                // Choosing an item of the combo box inside the lookup stands for the user's pick,
                // and the lookup's EditValue then becomes that client's ID.
                ComboBox list = All(client).OfType<ComboBox>().Single();
                list.SelectedIndex = list.Items.IndexOf(second.MainName);
                Assert.Equal(second.ID, client.EditValue);

                // Clicks the first visible Save item in any tool strip of the form.
                All(form).OfType<ToolStrip>().SelectMany(s => s.Items.Cast<ToolStripItem>()).First(i => i.Text == "Save" && i.Visible).PerformClick();
                Application.DoEvents();
            }

            // Reads the SOP again from the database to check the saved client.
            Assert.Equal(second.ID, SOPs.FindByID(sop.ID).ClientID);
        }

        [Fact]
        public void DoubleClickOpensTheTrainingOfTheFocusedRow()
        {
            var employee = new Employee { EmpCode = Unique("E"), AKA = Unique("Aka "), Surname = "Jones", FirstNames = "Ann", Active = true };
            Assert.True(Employees.Save(ref employee));
            var trainings = new List<Training>();
            // Two trainings are saved, so opening the second one shows that the focused row is
            // used rather than the first row.
            for (int i = 0; i < 2; i++)
            {
                var training = new Training { EmpID = employee.ID, TrainingCode = Unique("T"), DateCommenced = DateTime.Today, DateCompleted = DateTime.Today, RenewalDate = DateTime.Today, AssessmentIssued = DateTime.Today };
                Assert.True(Trainings.Save(ref training));
                trainings.Add(training);
            }

            using (var form = new CRUDSOP(0))
            {
                form.Show();
                Application.DoEvents();
                GridControl grid = All(form).OfType<GridControl>().Single();
                var view = (GridView)grid.MainView;
                // Finds the row handle whose ID matches; Single fails if that training is missing
                // or listed twice.
                int handle = Enumerable.Range(0, view.RowCount).Single(h => Convert.ToInt32(view.GetRowCellValue(h, "ID")) == trainings[1].ID);
                view.FocusedRowHandle = handle;
                Assert.Equal(trainings[1].ID, Convert.ToInt32(view.GetFocusedRowCellValue("ID")));

                int opened = 0;
                // Each tick records the ID of any open CRUDTraining dialog and closes it, so the
                // double-click cannot leave the test waiting.
                var timer = new Timer { Interval = 100 };
                timer.Tick += (s, e) =>
                {
                    foreach (CRUDTraining dialog in Application.OpenForms.OfType<CRUDTraining>().ToList())
                    {
                        opened = dialog.Training.ID;
                        dialog.Close();
                    }
                };
                timer.Start();
                DataGridView rows = All(grid).OfType<DataGridView>().Single();
                // OnDoubleClick is protected, so it is invoked by reflection on the grid's inner
                // rows control.
                typeof(Control).GetMethod("OnDoubleClick", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)
                    .Invoke(rows, new object[] { EventArgs.Empty });
                timer.Stop();
                timer.Dispose();

                Assert.Equal(trainings[1].ID, opened);
            }
        }
    }
}
