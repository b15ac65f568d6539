using System.Collections;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using Xunit;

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
            PayType cash = new PayType { Description = "Cash " + System.Guid.NewGuid().ToString("N"), Deposit = true };
            PayTypes.Save(ref cash);

            using (BrowsePayTypes list = new BrowsePayTypes())
            {
                list.Show();
                IList rows = Screens.Rows(list);
                Assert.Equal(PayTypes.Find().Count, rows.Count);
                Assert.Contains(rows.Cast<PayType>(), p => p.ID == cash.ID && p.Deposit);

                Screens.Field<GridView>(list, "gvw").FocusedRowHandle = rows.Cast<PayType>().ToList().FindIndex(p => p.ID == cash.ID);
                Screens.ClickAnsweringYes(list, "btnDelete");
                Assert.Null(PayTypes.FindByID(cash.ID));
                Assert.DoesNotContain(Screens.Rows(list).Cast<PayType>(), p => p.ID == cash.ID);
            }
        }

        [Fact]
        public void TaskListShowsJobTasksOrProjectTasks()
        {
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

                BarEditItem showInactive = Screens.BarItems(list).OfType<BarEditItem>().Single(i => i.Caption == "Show inactive");
                showInactive.EditValue = true;
                Assert.Contains(Screens.Rows(list).Cast<Customer>(), c => c.ID == inactive.ID);
            }
        }

        [Fact]
        public void MapShowsEveryListedAssetWithCoordinates()
        {
            Equipment rig = new Equipment { PlantID = "MAP1", Latitude = "-33.86", Longtitude = "151.20" };
            Equipment grader = new Equipment { PlantID = "MAP2", Latitude = "-33.90", Longtitude = "151.25" };
            Equipments.Save(ref rig);
            Equipments.Save(ref grader);

            using (BrowseAssets list = new BrowseAssets())
            {
                list.Show();
                Screens.Field<BarItem>(list, "btnMap").PerformClick();
                using (Form map = Application.OpenForms.OfType<NorlaVio.UserInterface.Maps.Map>().Single())
                {
                    ListBox points = Screens.Field<ListBox>(map, "lstPoints");
                    Assert.Contains("-33.86,151.20", points.Items.Cast<string>());
                    Assert.Contains("-33.90,151.25", points.Items.Cast<string>());
                }
            }
        }
    }
}
