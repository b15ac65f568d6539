using System;
using System.Drawing;
using System.IO;
using System.Net;
using System.Net.Sockets;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>
    /// The NorlaVio business rules and the added data-tier classes, through the BLL as the screens call it, against the
    /// SQL Server stand-in.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class DataTierTests
    {
        /// <summary>
        /// xUnit builds a new instance per test, so Database.Start runs before each one.
        /// </summary>
        public DataTierTests()
        {
            Database.Start();
        }

        /// <summary>
        /// Appends the first 8 hex digits of a new GUID, so names and codes differ from run to run.
        /// </summary>
        private static string Unique(string prefix)
        {
            return prefix + Guid.NewGuid().ToString("N").Substring(0, 8);
        }

        [Fact]
        public void ProductCategorySavesFindsUpdatesAndDeletes()
        {
            string name = Unique("Cat ");
            // A 3 by 2 bitmap; reading back a width of 3 shows the picture survives the save and
            // the load.
            var picture = new Bitmap(3, 2);
            var category = new ProductCategory { Name = name, Description = "Pumps", ParentID = 4, Display = true, CategoryPic = picture };

            // Save fills in the new ID through the ref argument.
            Assert.True(ProductCategorys.Save(ref category));
            Assert.True(category.ID > 0);

            ProductCategory found = Assert.Single(ProductCategorys.FindBy(ProductCategoryFields.Name, name));
            Assert.Equal(category.ID, found.ID);
            Assert.Equal(4, found.ParentID);
            Assert.True(found.Display);
            // DisplayWeb was never set, so it must come back false.
            Assert.False(found.DisplayWeb);
            Assert.Equal(3, found.CategoryPic.Width);

            found.Description = "Valves";
            Assert.True(ProductCategorys.Save(ref found));
            Assert.Equal("Valves", ProductCategorys.FindByID(category.ID).Description);

            Assert.True(ProductCategorys.Delete(found));
            Assert.Null(ProductCategorys.FindByID(category.ID));
        }

        [Fact]
        public void LogoutCountsTheUserOffAndNeverBelowZero()
        {
            // Settings row 1 is changed in place; before keeps its login count so finally can put
            // it back.
            NorlaVio_Sy sys = NorlaVio_Sys.FindByID(1);
            int before = sys.CurrentLogins;
            try
            {
                sys.CurrentLogins = 2;
                NorlaVio_Sys.Save(ref sys);
                // UpdateLoginCount(false) takes one login off, stores it and returns the new
                // count: 2 gives 1.
                Assert.Equal(1, NorlaVio_Sys.UpdateLoginCount(false));
                Assert.Equal(1, NorlaVio_Sys.FindByID(1).CurrentLogins);

                sys = NorlaVio_Sys.FindByID(1);
                sys.CurrentLogins = 0;
                NorlaVio_Sys.Save(ref sys);
                // At 0 the count stays 0 rather than going to -1.
                Assert.Equal(0, NorlaVio_Sys.UpdateLoginCount(false));
                Assert.Equal(0, NorlaVio_Sys.FindByID(1).CurrentLogins);
            }
            finally
            {
                sys = NorlaVio_Sys.FindByID(1);
                sys.CurrentLogins = before;
                NorlaVio_Sys.Save(ref sys);
            }
        }

        [Fact]
        public void AuthoriseNeedsEveryRequiredRightOrTheAdministratorRight()
        {
            Permissions held = Permissions.ViewSafety | Permissions.JobCreate;

            Assert.True(Employees.Authorise(held, Permissions.ViewInspection));
            Assert.False(Employees.Authorise(held, Permissions.ManageSetup));
            // A demand of several flags needs all of them: JobCreate is held but JobDelete is not,
            // so the result is false.
            Assert.False(Employees.Authorise(held, Permissions.JobCreate | Permissions.JobDelete));
            // The Administrator right passes this demand without holding DATABASE_MAINTENANCE as a
            // separate flag in the call.
            Assert.True(Employees.Authorise(Permissions.Administrator, Permissions.DATABASE_MAINTENANCE));
            // The Employee overload checks the employee's own Permissions value.
            Assert.True(Employees.Authorise(new Employee { Permissions = held }, Permissions.JobWrite));
        }

        [Fact]
        public void AuthoriseCountsTheRightsOfTheEmployeesRole()
        {
            var role = new Role { Description = Unique("Role "), Permissions = Permissions.JobWrite };
            Assert.True(Roles.Save(ref role));
            try
            {
                // The employee has no permissions of its own, only the role's ID, so the right
                // must come from the role row.
                Assert.True(Employees.Authorise(new Employee { RoleID = role.ID }, Permissions.JobWrite));
            }
            finally
            {
                // The role is deleted whether or not the check passes.
                Roles.Delete(role);
            }
        }

        [Fact]
        public void AuthenticateRefusesAnInactiveEmployee()
        {
            var employee = new Employee { EmpCode = Unique("E"), Surname = "Jones", FirstNames = "Ann", Password = "pw", Active = false };
            Assert.True(Employees.Save(ref employee));
            try
            {
                // An inactive employee fails even with the right password.
                Assert.False(Employees.Authenticate(employee.EmpCode, "pw"));

                employee.Active = true;
                Employees.Save(ref employee);
                Assert.True(Employees.Authenticate(employee.EmpCode, "pw"));
                Assert.Equal(employee.ID, Employees.FindByUsernamePassword(employee.EmpCode, "pw").ID);
                // The password match is case-sensitive: PW does not find the employee saved with
                // pw.
                Assert.Null(Employees.FindByUsernamePassword(employee.EmpCode, "PW"));
            }
            finally
            {
                Employees.Delete(employee);
            }
        }

        [Fact]
        public void UpdateAuditWritesAnAuditLogRow()
        {
            string activity = Unique("Edit Customer: ");

            // 7 is stored as the log's EmpID.
            Assert.True(Utils.UpdateAudit(activity, 7));

            AuditLog log = Assert.Single(AuditLogs.FindBy(AuditLogFields.ActivityType, activity));
            Assert.Equal(7, log.EmpID);
            // ActivityDate is the time of writing, allowed 5 minutes of slack against now.
            Assert.True((DateTime.Now - log.ActivityDate).TotalMinutes < 5);
            AuditLogs.Delete(log);
        }

        [Fact]
        public void ProjectFormulaIsCompiledAndRun()
        {
            // The source has the formula shape: a static Main in FormulaNS.Formula returning a
            // Double.
            string[] code = { "using System; namespace FormulaNS { public class Formula { public static Double Main() { return (2.5 * 4); } } }" };

            // CompileAndRun compiles the source against System.dll, calls FormulaNS.Formula.Main
            // and returns the result as the named type, so the double 10.0 comes back as 10m.
            Assert.Equal(10m, Utils.CompileAndRun(code, new[] { "System.dll" }, "FormulaNS.Formula", "Main", "Decimal"));
        }

        [Fact]
        public void ProjectFormulaTakesNumbersAndTheEditorsOperandsOnly()
        {
            var project = new Project { ProjectNum = Unique("PR"), Description = "Haul road" };
            Projects.Save(ref project);
            // The rate of 2.5 is what the formula reads.
            var rate = new ProjectChargeRate { ProjectID = project.ID, RateName = Unique("Rate"), ChargeRate = 2.5m };
            ProjectChargeRates.Save(ref rate);
            var sheet = new TimeSheet { ProjectID = project.ID };
            TimeSheets.Save(ref sheet);
            var activity = new TimeSheetActivity { TimeSheetID = sheet.ID, ActivityID = rate.ID };
            TimeSheetActivitys.Save(ref activity);
            // Field1, Operand and Parameter join into one expression, (rate * 8), which with the
            // 2.5 rate gives 20.
            var formula = new ProjectFormulae { ProjectID = project.ID, ActivityID = rate.ID, FormulaNum = 1, Field1 = "(ProjectChargeRate.\"" + rate.RateName + "\"", Operand = "*", Parameter = "8)" };
            ProjectFormulaes.Save(ref formula);
            ProjectPref prefs = ProjectPrefs.FindByID(1);
            bool complex = prefs.ComplexCalculations;
            // ComplexCalculations is turned on for the test, and its old value is put back in
            // finally.
            prefs.ComplexCalculations = true;
            ProjectPrefs.Save(ref prefs);
            Func<decimal> total = () =>
            {
                decimal other = 0, formulae = 0;
                var groups = new System.Collections.Generic.Dictionary<int, decimal>();
                // Every total except the formulae one goes to the same throwaway variable; only
                // formulae is checked.
                Projects.CalcTotals(project.ID, ref other, ref other, ref other, ref other, ref other, ref other, ref other, ref other, ref other, ref other, ref formulae, ref groups);
                return formulae;
            };
            try
            {
                Assert.Equal(20m, total());
                // The column form names the same rate and must also give 2.5 * 8 = 20.
                formula.Field1 = "(ProjectChargeRates.ChargeRate";
                ProjectFormulaes.Save(ref formula);
                Assert.Equal(20m, total());

                // A parameter that is not a plain number is refused with
                // InvalidOperationException.
                formula.Parameter = "8 + 1)";
                ProjectFormulaes.Save(ref formula);
                Assert.Throws<InvalidOperationException>(() => total());

                formula.Parameter = "8)";
                // An operator outside the editor's choices is refused the same way.
                formula.Operand = "%";
                ProjectFormulaes.Save(ref formula);
                Assert.Throws<InvalidOperationException>(() => total());
            }
            finally
            {
                prefs.ComplexCalculations = complex;
                ProjectPrefs.Save(ref prefs);
                ProjectFormulaes.Delete(formula);
                TimeSheetActivitys.Delete(activity);
                TimeSheets.Delete(sheet);
                ProjectChargeRates.Delete(rate);
                Projects.Delete(project);
            }
        }

        [Fact]
        public void CopyFormulaeCopiesAFormulaWithNoChargeRateAndGoesOn()
        {
            var from = new Project { ProjectNum = Unique("PR"), Description = "Haul road" };
            Projects.Save(ref from);
            var to = new Project { ProjectNum = Unique("PR"), Description = "Haul road 2" };
            Projects.Save(ref to);
            string name = Unique("Rate");
            var rate = new ProjectChargeRate { ProjectID = from.ID, RateName = name };
            ProjectChargeRates.Save(ref rate);
            var copied = new ProjectChargeRate { ProjectID = to.ID, RateName = name };
            ProjectChargeRates.Save(ref copied);
            // Formula 1 has no ActivityID, so it is 0, while formula 2 uses the source project's
            // rate; the target project has a rate of the same name.
            var none = new ProjectFormulae { ProjectID = from.ID, FormulaNum = 1, Field1 = "(8", Operand = "*", Parameter = "2)" };
            ProjectFormulaes.Save(ref none);
            var rated = new ProjectFormulae { ProjectID = from.ID, ActivityID = rate.ID, FormulaNum = 2, Field1 = "(8", Operand = "*", Parameter = "3)" };
            ProjectFormulaes.Save(ref rated);
            try
            {
                Assert.True(ProjectFormulaes.CopyFormulae(from.ID, to.ID));

                var copies = ProjectFormulaes.FindBy(ProjectFormulaeFields.ProjectID, to.ID, ProjectFormulaeFields.FormulaNum);
                // In FormulaNum order, the first copy keeps ActivityID 0 and the second points at
                // the target's same-named rate. This shows the formula with no rate is copied and
                // the copy then goes on to the next formula.
                Assert.Equal(new[] { 0, copied.ID }, copies.ConvertAll(f => f.ActivityID));
                // The copies are deleted here, and the source rows in finally.
                copies.ForEach(f => ProjectFormulaes.Delete(f));
            }
            finally
            {
                ProjectFormulaes.Delete(rated);
                ProjectFormulaes.Delete(none);
                ProjectChargeRates.Delete(copied);
                ProjectChargeRates.Delete(rate);
                Projects.Delete(to);
                Projects.Delete(from);
            }
        }

        [Fact]
        public void EquipmentCostCountsSupplierInvoicesOfItsPurchaseOrders()
        {
            var equipment = new Equipment { PlantID = Unique("P") };
            Equipments.Save(ref equipment);
            var stock = new StockItem { StockCode = Unique("S"), SellPrice = 2.5m };
            StockItems.Save(ref stock);
            var order = new PurchaseOrder { EquipmentID = equipment.ID };
            PurchaseOrders.Save(ref order);
            var invoice = new SupplierInvoice { PurchaseOrderID = order.ID };
            SupplierInvoices.Save(ref invoice);
            // 4 delivered at a price of 2.5 make the expected cost of 10.
            var item = new SupplierInvoiceItem { InvoiceID = invoice.ID, StockItemID = stock.ID, QtyDelivered = 4 };
            SupplierInvoiceItems.Save(ref item);
            try
            {
                // Both values start at -1, so a value that CalcTotals leaves unset cannot pass as
                // 0 or 10.
                decimal gained = -1, cost = -1;
                Equipments.CalcTotals(equipment.ID, ref gained, ref cost);

                Assert.Equal(0m, gained);
                Assert.Equal(10m, cost);
            }
            finally
            {
                SupplierInvoiceItems.Delete(item);
                SupplierInvoices.Delete(invoice);
                PurchaseOrders.Delete(order);
                StockItems.Delete(stock);
                Equipments.Delete(equipment);
            }
        }

        [Fact]
        public void EquipmentProfilesKeepOnlyEquipmentWithATimesheetMeetingTheTimesheetFilter()
        {
            string descrip = Unique("Loader ");
            var used = new Equipment { PlantID = Unique("P"), Descrip = descrip };
            Equipments.Save(ref used);
            var idle = new Equipment { PlantID = Unique("P"), Descrip = descrip };
            Equipments.Save(ref idle);
            // Only used gets a time sheet, of 6 hours, so it alone passes HoursWorked > 5; idle
            // has the same Descrip but no time sheet.
            var sheet = new TimeSheet { EquipmentUsedID = used.ID, HoursWorked = 6 };
            TimeSheets.Save(ref sheet);
            try
            {
                // The first field, operator and value filter the equipment; the second set filters
                // its time sheets.
                var profiles = NorlaVio.Presentation.PL.EquipmentProfile.FindBy(EquipmentFields.Descrip, "=", descrip, TimeSheetFields.HoursWorked, ">", 5);

                Assert.Equal(used.ID, Assert.Single(profiles).Equipment.ID);
            }
            finally
            {
                TimeSheets.Delete(sheet);
                Equipments.Delete(idle);
                Equipments.Delete(used);
            }
        }

        [Fact]
        public void ProfilesForAPeriodKeepOnlyThePreStartsOfThePeriod()
        {
            var equipment = new Equipment { PlantID = Unique("P") };
            Equipments.Save(ref equipment);
            // One pre-start falls inside the period, and the other two months after it.
            var inside = new PreStart { EquipmentID = equipment.ID, PreStartDate = new DateTime(2024, 3, 10) };
            PreStarts.Save(ref inside);
            var after = new PreStart { EquipmentID = equipment.ID, PreStartDate = new DateTime(2024, 5, 10) };
            PreStarts.Save(ref after);
            DateTime start = new DateTime(2024, 3, 1), end = new DateTime(2024, 3, 31);
            try
            {
                Assert.Equal(inside.ID, Assert.Single(NorlaVio.Presentation.PL.EquipmentProfile.FindByID(equipment.ID, start, end).preStarts).ID);
                // PreStartProfile.Find must apply the same period as EquipmentProfile.FindByID.
                Assert.Equal(inside.ID, Assert.Single(NorlaVio.Presentation.PL.PreStartProfile.Find(equipment.ID, start, end)).PreStart.ID);
            }
            finally
            {
                PreStarts.Delete(after);
                PreStarts.Delete(inside);
                Equipments.Delete(equipment);
            }
        }

        [Fact]
        public void JobCostChargesAPartUsedAgainstTheDeliveryOfItsStockItem()
        {
            var job = new Job { JobNum = Unique("J"), Descrip = "Pump service" };
            Jobs.Save(ref job);
            var stock = new StockItem { StockCode = Unique("S"), ProductCost = 2.5m };
            StockItems.Save(ref stock);
            var order = new PurchaseOrder { JobID = job.ID };
            PurchaseOrders.Save(ref order);
            var invoice = new SupplierInvoice { PurchaseOrderID = order.ID };
            SupplierInvoices.Save(ref invoice);
            var item = new SupplierInvoiceItem { InvoiceID = invoice.ID, StockItemID = stock.ID, QtyDelivered = 4 };
            SupplierInvoiceItems.Save(ref item);
            // One part has no stock item, and the other uses the stock item delivered on the job's
            // purchase order.
            var loose = new Part { JobID = job.ID, Qty = 2, BuyPrice = 7 };
            Parts.Save(ref loose);
            var used = new Part { JobID = job.ID, StockItemID = stock.ID, Qty = 5, BuyPrice = 3 };
            Parts.Save(ref used);
            try
            {
                // The cost starts at -1, so a total that is left unset shows up.
                decimal cost = -1;
                Jobs.CalcJobTotal(job.ID, ref cost);

                Assert.Equal(13m, cost);
            }
            finally
            {
                Parts.Delete(loose);
                Parts.Delete(used);
                SupplierInvoiceItems.Delete(item);
                SupplierInvoices.Delete(invoice);
                PurchaseOrders.Delete(order);
                StockItems.Delete(stock);
                Jobs.Delete(job);
            }
        }

        [Fact]
        public void AssetDueForServiceRaisesOneJobHoweverOftenItIsSaved()
        {
            var type = new JobType { TypeCode = "PST", Description = Unique("Service ") };
            JobTypes.Save(ref type);
            var response = new JobResponse { ResponseName = "Normal" };
            JobResponses.Save(ref response);
            // A random ID from 100000 to 999999 keeps the status clear of existing ones.
            var status = new NorlaVio.BusinessEntities.JobStatuses { ID = new Random().Next(100000, 1000000), StatusCode = "!!!", JobStatus = Unique("Raised ") };
            NorlaVio.BusinessLogicLayer.JobStatuses.Save(ref status);
            // 300 hours have run since the last service (1300 - 1000) against a 250-hour interval,
            // so the asset is due.
            var equipment = new Equipment { PlantID = Unique("P"), CurrentHours = 1300, LastServicedHours = 1000, MaintIntervalHours = 250 };
            Equipments.Save(ref equipment);
            var service = new EquipmentService { EquipID = equipment.ID, ServiceName = "250 h service" };
            EquipmentServices.Save(ref service);
            var prefs = NorlaVio.BusinessLogicLayer.Operations_Prefs.FindByID(1);
            bool check = prefs.EQPCheckServiceRequirements;
            prefs.EQPCheckServiceRequirements = true;
            NorlaVio.BusinessLogicLayer.Operations_Prefs.Save(ref prefs);
            try
            {
                // Saving twice must still leave one job, found by its SerialNum holding the
                // asset's ID.
                Equipments.Save(ref equipment);
                Equipments.Save(ref equipment);

                Assert.Single(Jobs.FindBy(JobFields.SerialNum, equipment.ID));
            }
            finally
            {
                prefs = NorlaVio.BusinessLogicLayer.Operations_Prefs.FindByID(1);
                prefs.EQPCheckServiceRequirements = check;
                NorlaVio.BusinessLogicLayer.Operations_Prefs.Save(ref prefs);
                // Every raised job is removed, however many the saves made.
                foreach (Job job in Jobs.FindBy(JobFields.SerialNum, equipment.ID))
                    Jobs.Delete(job);
                EquipmentServices.Delete(service);
                Equipments.Delete(equipment);
                NorlaVio.BusinessLogicLayer.JobStatuses.Delete(status);
                JobResponses.Delete(response);
                JobTypes.Delete(type);
            }
        }

        [Fact]
        public void UpdateGlobalsCopiesTheSettingsRows()
        {
            // UpdateGlobals must return true and copy the settings, checked here for the SMTP
            // server from Comms row 1 and the tax rate from the GST rate field.
            Assert.True(GlobalVars.UpdateGlobals());

            Assert.Equal(Comms_Prefs.FindByID(1).SMTPServer, GlobalVars.gstrSMTPServer);
            Assert.Equal(Convert.ToDecimal(NorlaVio_Prefs.GetField(NorlaVio_PrefFields.GSTRate)), GlobalVars.gdecTaxRate);
        }

        [Fact]
        public void BudgetTotalsKeepEachMonthInItsOwnColumn()
        {
            // A random year from 3000 to 8999, so no other forecast shares it and GetTotals sums
            // this one alone.
            int year = new Random().Next(3000, 9000);
            var forecast = new BudgetForecast { BudgetYear = year, Department = 3, January = 100, March = 300 };
            BudgetForecasts.Save(ref forecast);
            try
            {
                // There must be one total row for the year, with January and March each kept in
                // its own month.
                BudgetForecast total = Assert.Single(BudgetForecasts.GetTotals(BudgetForecastFields.BudgetYear, year));

                Assert.Equal(100m, total.January);
                Assert.Equal(300m, total.March);
            }
            finally
            {
                BudgetForecasts.Delete(forecast);
            }
        }

        /// <summary>
        /// A mail server taking every message, at the port the tests' App.config sends mail to, on a loopback
        /// address of its own so that runs keep apart; the caller stops it.
        /// </summary>
        internal static TcpListener MailServer()
        {
            // Listens on loopback 127.0.25.x, with x from 2 to 254 since Next excludes 255, at
            // port 2525.
            var server = new TcpListener(new IPAddress(new byte[] { 127, 0, 25, (byte)new Random().Next(2, 255) }), 2525);
            server.Start();
            // Serves clients one at a time on a pool thread until the caller stops the listener.
            System.Threading.Tasks.Task.Run(() =>
            {
                try
                {
                    while (true)
                        using (TcpClient client = server.AcceptTcpClient())
                        using (var reader = new StreamReader(client.GetStream()))
                        using (var writer = new StreamWriter(client.GetStream()) { AutoFlush = true, NewLine = "\r\n" })
                        {
                            // Minimal SMTP exchange: a 220 greeting, 250 for each command, and 221
                            // once QUIT arrives.
                            writer.WriteLine("220 ready");
                            for (string line; (line = reader.ReadLine()) != null && !line.StartsWith("QUIT"); )
                            {
                                // DATA gets 354; the message is then read and discarded up to the
                                // line holding a lone dot, and 250 acknowledges it.
                                if (line.StartsWith("DATA")) { writer.WriteLine("354 go on"); while (reader.ReadLine() != ".") { } }
                                writer.WriteLine("250 ok");
                            }
                            writer.WriteLine("221 bye");
                        }
                }
                catch (Exception) { }   // the server stopped
            });
            return server;
        }

        [Fact]
        public void SendEmailOnAWorkerReportsTheSendTheServerTook()
        {
            TcpListener server = MailServer();
            Comms_Pref prefs = Comms_Prefs.FindByID(1);
            // The old server and sender are kept so finally can restore them.
            string smtp = prefs.SMTPServer, sender = prefs.SenderEmail;
            // Mail goes to the listener's own loopback address.
            prefs.SMTPServer = ((IPEndPoint)server.LocalEndpoint).Address.ToString();
            prefs.SenderEmail = "office@example.com";
            Comms_Prefs.Save(ref prefs);
            var email = new Notification { NotificationType = "EMAIL", NotificationAddress = "ann@example.com", Message = "Job done" };
            try
            {
                // Sending must succeed and leave the notification stored under the ID the send
                // gave it.
                Assert.True(Notifications.SendEmail(email, "Job done", null));
                Assert.NotNull(Notifications.FindByID(email.ID));
            }
            finally
            {
                server.Stop();
                prefs.SMTPServer = smtp;
                prefs.SenderEmail = sender;
                Comms_Prefs.Save(ref prefs);
                Notifications.Delete(email);
            }
        }

        [Fact]
        public void GetFieldReadsTheRecordAskedFor()
        {
            // Two records each, so at least one of them is not the record with ID 1.
            for (int i = 0; i < 2; i++)
            {
                var customer = new Customer { MainName = Unique("Customer ") };
                Assert.True(Customers.Save(ref customer));
                // Each GetField is checked right after its save, against the value just written.
                Assert.Equal(customer.MainName, Customers.GetField(customer.ID, CustomerFields.MainName));
                var line = new QuoteItem { ItemNotes = Unique("Line ") };
                Assert.True(QuoteItems.Save(ref line));
                Assert.Equal(line.ItemNotes, QuoteItems.GetField(line.ID, QuoteItemFields.ItemNotes));
                var quote = new Quote { QuoteNum = Unique("Q") };
                Assert.True(Quotes.Save(ref quote));
                Assert.Equal(quote.QuoteNum, Quotes.GetField(quote.ID, QuoteFields.QuoteNum));
                var swms = new NorlaVio.BusinessEntities.SWMS { Comments = Unique("SWMS ") };
                Assert.True(NorlaVio.BusinessLogicLayer.SWMS.Save(ref swms));
                Assert.Equal(swms.Comments, NorlaVio.BusinessLogicLayer.SWMS.GetField(swms.ID, SWMSFields.Comments));
            }
        }
    }
}
