/*
 * Saves a small set of linked rows for each report, builds the report for their id and checks what
 * it would print by reading its DataSource, without rendering. The QR label is the exception: it
 * is previewed and decoded. Value follows a dotted property path through TypeDescriptor, the way a
 * report binding does. Rows turns a list data source into an array. Unique codes keep each test's
 * rows apart from rows left by other tests.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using Xunit;
using ZXing;
using PE = NorlaVio.Presentation.PE;

namespace NorlaVio.Tests
{
    /// <summary>
    /// The reports (018 Reports/rpt*.cs) built from the SQL Server stand-in: each report family's data for the id given,
    /// read from the report's own data source.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class ReportTests
    {
        public ReportTests()
        {
            Database.Start();
        }

        private static string Unique(string prefix)
        {
            return prefix + Guid.NewGuid().ToString("N").Substring(0, 8);
        }

        /// <summary>The value a report label bound to this property path shows for a row.</summary>
        private static object Value(object row, string path)
        {
            // For "Job.JobNum" it reads the Job property and then its JobNum. Once a step yields
            // null, every later step gives null.
            foreach (string part in path.Split('.'))
            {
                row = row == null ? null : TypeDescriptor.GetProperties(row).Find(part, false).GetValue(row);
            }
            return row;
        }

        private static object[] Rows(object dataSource)
        {
            return ((IEnumerable)dataSource).Cast<object>().ToArray();
        }

        [Fact]
        public void JobSheetShowsTheJobWithItsCustomerAssetPartsAndHistory()
        {
            var customer = new Customer { MainName = Unique("Customer ") };
            Assert.True(Customers.Save(ref customer));
            var equipment = new Equipment { PlantID = Unique("P"), Descrip = "Loader" };
            Assert.True(Equipments.Save(ref equipment));
            var stock = new StockItem { StockCode = Unique("S"), Description = "Oil filter" };
            Assert.True(StockItems.Save(ref stock));
            var job = new Job { JobNum = Unique("J"), CustomerID = customer.ID, SerialNum = equipment.ID, Descrip = "250 hour service" };
            Assert.True(Jobs.Save(ref job));
            var part = new Part { JobID = job.ID, StockItemID = stock.ID, Qty = 2m, Descrip = "Oil filter" };
            Assert.True(Parts.Save(ref part));
            var history = new JobHistory { JobID = job.ID, Details = "Customer called", ContactWhen = new DateTime(2024, 5, 6, 9, 0, 0) };
            Assert.True(JobHistorys.Save(ref history));

            using (var report = new rptJob(job.ID))
            {
                PE.JobProfile sheet = (PE.JobProfile)report.DataSource;
                Assert.Equal(job.JobNum, Value(sheet, "Job.JobNum"));
                Assert.Equal(customer.MainName, Value(sheet, "Customer.MainName"));
                Assert.Equal(equipment.PlantID, Value(sheet, "Equipment.PlantID"));
                // Assert.Single both checks that the job has exactly one part and returns it.
                PE.PartProfile line = Assert.Single(sheet.Parts);
                Assert.Equal(stock.StockCode, Value(line, "StockItem.StockCode"));
                Assert.Equal(2m, Value(line, "Part.Qty"));
                Assert.Equal("Customer called", Value(Assert.Single(sheet.History), "History.Details"));
            }
        }

        [Fact]
        public void PartsAvailabilityShowsTheStockItemOfEachPartPickedFromStock()
        {
            var job = new Job { JobNum = Unique("J"), Descrip = "Pump rebuild" };
            Assert.True(Jobs.Save(ref job));
            // Two parts each get their own stock item, so each printed description has to come
            // from that part's stock row.
            foreach (string description in new[] { "Impeller", "Oil filter" })
            {
                var stock = new StockItem { StockCode = Unique("S"), Description = description };
                Assert.True(StockItems.Save(ref stock));
                var part = new Part { JobID = job.ID, StockItemID = stock.ID, Qty = 1m };
                Assert.True(Parts.Save(ref part));
            }

            using (var report = new rptJobPartsAvailability(job.ID, job.JobNum))
            {
                // The non-public TextFor on XRControl is called by reflection to get the text that
                // the detail band's second control prints for each row.
                MethodInfo printed = typeof(XRControl).GetMethod("TextFor", BindingFlags.NonPublic | BindingFlags.Instance);
                XRControl description = report.Bands.OfType<DetailBand>().Single().Controls[1];
                // The texts are sorted before comparing, so the order of the report rows does not
                // matter.
                Assert.Equal(new[] { "Impeller", "Oil filter" }, Rows(report.DataSource).Select(row => (string)printed.Invoke(description, new[] { row })).OrderBy(d => d));
            }
        }

        [Fact]
        public void AssetReportsShowCertificationsServicesAndApprovedParts()
        {
            var equipment = new Equipment { PlantID = Unique("P"), Descrip = "Excavator" };
            Assert.True(Equipments.Save(ref equipment));
            var certification = new EquipCertification { EquipID = equipment.ID, Certified = true, ExpiryDate = new DateTime(2026, 1, 31) };
            Assert.True(EquipCertifications.Save(ref certification));
            var service = new EquipmentService { EquipID = equipment.ID, ServiceName = "500 hour service", ServiceHours = 500 };
            Assert.True(EquipmentServices.Save(ref service));
            var stock = new StockItem { StockCode = Unique("S"), Description = "Bucket tooth" };
            Assert.True(StockItems.Save(ref stock));
            var approved = new ApprovedPart { EquipmentID = equipment.ID, StockItemID = stock.ID };
            Assert.True(ApprovedParts.Save(ref approved));

            // The asset report and the approved-items report are both checked through the same
            // EquipmentProfile data source type.
            using (var report = new rptEquipment(equipment.ID))
            {
                PE.EquipmentProfile asset = (PE.EquipmentProfile)report.DataSource;
                Assert.Equal(equipment.PlantID, Value(asset, "Equipment.PlantID"));
                Assert.Equal(new DateTime(2026, 1, 31), Value(Assert.Single(asset.certifications), "ExpiryDate"));
                Assert.Equal("500 hour service", Value(Assert.Single(asset.equipServices), "ServiceName"));
            }
            using (var report = new rptApprovedItems(equipment.ID))
            {
                PE.EquipmentProfile asset = (PE.EquipmentProfile)report.DataSource;
                Assert.Equal(stock.StockCode, Value(Assert.Single(asset.approvedParts), "StockItem.StockCode"));
            }
        }

        [Fact]
        public void QRCodeLabelShowsThePlantIDAsAQRSymbol()
        {
            var equipment = new Equipment { PlantID = Unique("P"), Descrip = "Diesel pump" };
            Assert.True(Equipments.Save(ref equipment));

            string read = null;
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                // ShowPreviewDialog blocks until its window closes, so the timer waits for the
                // visible "Preview" form, reads its page image and closes it.
                Form preview = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Text == "Preview" && f.Visible);
                if (preview == null) return;
                // Stopped before the work, so a later tick cannot run on a form that is being
                // closed.
                timer.Stop();
                PictureBox page = preview.Controls.Cast<Control>().SelectMany(c => c.Controls.OfType<PictureBox>()).First();
                // If nothing decodes, read stays null and the final assert fails.
                read = new BarcodeReader().Decode((Bitmap)page.Image)?.Text;
                preview.Close();
            };
            timer.Start();
            using (var report = new rptEquipmentQR(equipment.ID))
            {
                report.ShowPreviewDialog();
            }
            timer.Dispose();

            Assert.Equal(equipment.PlantID, read);
        }

        [Fact]
        public void DueForServiceListsAssetsPastTheirHourInterval()
        {
            // Due: 1300 current minus 1000 at the last service is 300 hours used against a 250
            // interval, so 1250 − 1300 gives −50 hours left. Not due: 1100 current leaves 150
            // hours, so the asset is not listed.
            var due = new Equipment { PlantID = Unique("P"), MaintIntervalHours = 250, LastServicedHours = 1000m, CurrentHours = 1300m };
            Assert.True(Equipments.Save(ref due));
            var notDue = new Equipment { PlantID = Unique("P"), MaintIntervalHours = 250, LastServicedHours = 1000m, CurrentHours = 1100m };
            Assert.True(Equipments.Save(ref notDue));

            using (var report = new rptDueForService2())
            {
                object row = Assert.Single(Rows(report.DataSource), r => Value(r, "Equipment.PlantID").Equals(due.PlantID));
                Assert.Equal(-50m, Value(row, "HoursLeft"));
                Assert.DoesNotContain(Rows(report.DataSource), r => Value(r, "Equipment.PlantID").Equals(notDue.PlantID));
            }
        }

        [Fact]
        public void StockLabelsAndSupplierProductsShowTheirItems()
        {
            var supplier = new Supplier { SupplierName = Unique("Supplier ") };
            Assert.True(Suppliers.Save(ref supplier));
            // A second supplier's item must not show up, which Assert.Single checks on the
            // supplier products report.
            var other = new Supplier { SupplierName = Unique("Supplier ") };
            Assert.True(Suppliers.Save(ref other));
            var stock = new StockItem { StockCode = Unique("S"), Description = "Hose", SupplierID = supplier.ID, SellPrice = 12.5m };
            Assert.True(StockItems.Save(ref stock));
            var elsewhere = new StockItem { StockCode = Unique("S"), Description = "Clamp", SupplierID = other.ID };
            Assert.True(StockItems.Save(ref elsewhere));

            using (var report = new rptStockLabel(stock.ID))
            {
                object label = Assert.Single(Rows(report.DataSource));
                Assert.Equal(stock.StockCode, Value(label, "StockItem.StockCode"));
                Assert.Equal(12.5m, Value(label, "StockItem.SellPrice"));
            }
            using (var report = new rptSupplierProducts(supplier.ID))
            {
                object product = Assert.Single(Rows(report.DataSource));
                Assert.Equal(stock.StockCode, Value(product, "StockItem.StockCode"));
                Assert.Equal(supplier.SupplierName, Value(product, "Supplier.SupplierName"));
            }
        }

        [Fact]
        public void ProjectTimesShowTheProjectsTimesheetsInTheDateRange()
        {
            var client = new Customer { MainName = Unique("Client ") };
            Assert.True(Customers.Save(ref client));
            var project = new Project { ProjectNum = Unique("PR"), Description = "Haul road", ClientID = client.ID };
            Assert.True(Projects.Save(ref project));
            // One timesheet falls inside the report's date range and one falls after it. Only the
            // 8 hours of the first should appear.
            var inRange = new TimeSheet { ProjectID = project.ID, FormDate = new DateTime(2024, 3, 10), HoursWorked = 8m };
            Assert.True(TimeSheets.Save(ref inRange));
            var after = new TimeSheet { ProjectID = project.ID, FormDate = new DateTime(2024, 4, 10), HoursWorked = 5m };
            Assert.True(TimeSheets.Save(ref after));

            using (var report = new rptProjectTimes(project.ID, new DateTime(2024, 3, 1), new DateTime(2024, 3, 31)))
            {
                Assert.True(report.boolPrint);
                PE.ProjectTimes times = (PE.ProjectTimes)report.DataSource;
                Assert.Equal(client.MainName, Value(times, "Client.MainName"));
                Assert.Equal(8m, Value(Assert.Single(times.TimeProfiles), "TimeSheet.HoursWorked"));
            }
            // For a project id of -1, boolPrint is false.
            using (var report = new rptProjectProfile(-1))
            {
                Assert.False(report.boolPrint);
            }
        }

        [Fact]
        public void ProjectChargesListTheTimesheetsOfThisMonth()
        {
            var project = new Project { ProjectNum = Unique("PC"), Description = "Drilling" };
            Assert.True(Projects.Save(ref project));
            var today = new TimeSheet { ProjectID = project.ID, FormDate = DateTime.Today, TimeSheetNum = Unique("T") };
            Assert.True(TimeSheets.Save(ref today));

            using (var charges = new NorlaVio.UserInterface.ProjectCharging(project.ID))
            {
                charges.Show();
                // The private projectFigures field is read by reflection; its second list holds
                // the timesheet numbers of the month.
                ArrayList figures = (ArrayList)typeof(NorlaVio.UserInterface.ProjectCharging).GetField("projectFigures", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(charges);
                Assert.Contains(today.TimeSheetNum, ((ArrayList)figures[1]).Cast<object>());
            }
        }

        [Fact]
        public void MealsByCrewListsEachDayOfABooking()
        {
            var crew = new Crew { Name = Unique("Crew ") };
            Assert.True(Crews.Save(ref crew));
            var employee = new Employee { EmpCode = Unique("E"), Surname = "Jones", FirstNames = "Ann", Crew = crew.ID };
            Assert.True(Employees.Save(ref employee));
            var supplier = new Supplier { SupplierName = Unique("Camp ") };
            Assert.True(Suppliers.Save(ref supplier));
            // A booking across three days should give three rows, one for each day, each carrying
            // the same supplier.
            var booking = new ATMBooking { Type = "Meals", EmployeeID = employee.ID, SupplierID = supplier.ID, FromDate = new DateTime(2024, 6, 3), ToDate = new DateTime(2024, 6, 5) };
            Assert.True(ATMBookings.Save(ref booking));

            using (var report = new rptMealsByCrew(crew.ID, new DateTime(2024, 6, 1), new DateTime(2024, 6, 30)))
            {
                PE.MealsProfile meals = (PE.MealsProfile)report.DataSource;
                Assert.Equal(crew.Name, meals.Crew);
                Assert.Equal(new[] { new DateTime(2024, 6, 3), new DateTime(2024, 6, 4), new DateTime(2024, 6, 5) },
                    meals.BookingProfiles.Select(b => (DateTime)Value(b, "ATMBooking.FromDate")));
                Assert.All(meals.BookingProfiles, b => Assert.Equal(supplier.SupplierName, Value(b, "Supplier.SupplierName")));
            }
        }

        [Fact]
        public void AnnualLeaveJoinsConsecutiveRosteredDaysIntoPeriods()
        {
            var shift = new Shift { ShiftName = Unique("Leave ") };
            Assert.True(Shifts.Save(ref shift));
            var employee = new Employee { EmpCode = Unique("E"), Surname = "Brown", FirstNames = "Bo" };
            Assert.True(Employees.Save(ref employee));
            // Rosters on days 3, 4 and 6 should join into two periods: days 3 to 4, counted as 2
            // days, and day 6 alone, counted as 1.
            foreach (int day in new[] { 3, 4, 6 })
            {
                var roster = new Roster { EmployeeID = employee.ID, ShiftID = shift.ID, RosterDate = new DateTime(2024, 7, day), RosterName = "Main" };
                Assert.True(Rosters.Save(ref roster));
            }

            using (var report = new rptAnnualLeave(shift.ID, new DateTime(2024, 7, 1), new DateTime(2024, 7, 31)))
            {
                object[] periods = Rows(report.DataSource);
                Assert.Equal(2, periods.Length);
                Assert.Equal(new DateTime(2024, 7, 3), Value(periods[0], "StartDate"));
                Assert.Equal(new DateTime(2024, 7, 4), Value(periods[0], "EndDate"));
                Assert.Equal(2d, Value(periods[0], "NumberOfDays"));
                Assert.Equal(new DateTime(2024, 7, 6), Value(periods[1], "StartDate"));
                Assert.Equal(1d, Value(periods[1], "NumberOfDays"));
            }
        }
    }
}
