/*
 * Drives the fixed-layout CSV importers and the import wizard through their own non-public methods
 * and wizard pages. Each test feeds them a temporary CSV file, then checks the rows that reach the
 * database through the business-layer finders. Reflection helpers read private fields and invoke
 * private methods, unwrapping the invocation exception so that the form's own error reaches xUnit.
 * Answering runs an import while a UI timer answers every message box and records its caption and
 * text, which the tests then match. Every generated key, code or name carries a short random
 * suffix, so a lookup by that value finds only the rows the test itself made.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Import;
using Xunit;
using Constants = NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.Tests
{
    /// <summary>
    /// The NorlaVio import (015): the fixed-layout importers of ImportCSV and the mapping wizard ImportWiz, run through
    /// the forms' own code on CSV files made here, against the SQL Server stand-in. Message boxes are answered as a
    /// user would.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class ImportTests
    {
        /// <summary>
        /// xUnit builds a new instance for every fact, so the database is started before each test
        /// runs.
        /// </summary>
        public ImportTests()
        {
            Database.Start();
        }

        /// <summary>
        /// Appends the first 8 of the 32 hex digits of a fresh GUID: Unique("P") gives 9
        /// characters, "P" followed by 8 digits. Tests search by these values, so rows left by
        /// earlier runs are not matched.
        /// </summary>
        private static string Unique(string prefix)
        {
            return prefix + Guid.NewGuid().ToString("N").Substring(0, 8);
        }

        private static string Csv(params string[] lines)
        {
            // Each call writes a newly named file in the temp folder, with every argument as one
            // line, and returns the full path for the forms' file dialogs.
            string file = Path.Combine(Path.GetTempPath(), Unique("NorlaVio.Import.") + ".csv");
            File.WriteAllLines(file, lines);
            return file;
        }

        private static T Field<T>(object form, string name)
        {
            // Looks only on the runtime type, where GetField returns no private field declared on
            // a base class. An unknown name gives a null FieldInfo and so a
            // NullReferenceException, not an assertion failure.
            return (T)form.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
        }

        private static void Call(object form, string method, params object[] args)
        {
            try
            {
                // Invoke wraps whatever the method throws in a TargetInvocationException; the
                // inner exception is rethrown so the test fails on the form's own error.
                form.GetType().GetMethod(method, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, args);
            }
            catch (TargetInvocationException e)
            {
                throw e.InnerException;
            }
        }

        /// <summary>
        /// Runs the action, answering every message box it shows; returns "caption: text" of each.
        /// </summary>
        private static List<string> Answering(DialogResult answer, Action action)
        {
            // Filled in the order the boxes are answered.
            var shown = new List<string>();
            // A Windows Forms timer ticks through the message loop, and a modal box runs a loop of
            // its own, so ticks still arrive while action is blocked inside a box.
            using (var timer = new Timer { Interval = 50 })
            {
                timer.Tick += (s, e) =>
                {
                    // Boxes are found as open forms whose type name contains MessageBox. The list
                    // is copied first because answering a box changes OpenForms while it is being
                    // walked.
                    foreach (Form box in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name.Contains("MessageBox")).ToList())
                    {
                        // The text comes from a private msgbox_text field when the box type has
                        // one. Otherwise the entry is the caption, a colon and an empty text.
                        FieldInfo text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
                        shown.Add(box.Text + ": " + (text == null ? "" : text.GetValue(box)));
                        // Setting DialogResult on a modal form ends its dialog, so the call that
                        // showed the box returns with answer.
                        box.DialogResult = answer;
                    }
                };
                timer.Start();
                // Runs on the calling thread; disposing the timer as the using block ends stops
                // any later ticks.
                action();
            }
            return shown;
        }

        [Fact]
        public void ClientImportAddsEachLineAsACustomer()
        {
            string company = Unique("Acme");
            // 28 empty fields give the full width of a client line; only the indexes set below
            // carry values, and index 27 is the last field.
            var columns = new string[28];
            for (int i = 0; i < columns.Length; i++) columns[i] = "";
            // Index 0 is the account number, 2 the company the customer is later found by, 8 the
            // suburb and 27 the country, which the final asserts check.
            columns[0] = "42"; columns[2] = company; columns[3] = "Smith"; columns[4] = "0299998888";
            columns[6] = "1 Main St"; columns[8] = "Newtown"; columns[9] = "NSW"; columns[10] = "2042"; columns[27] = "Australia";
            // A row with no company and a row with too few fields come first and are passed over.
            string file = Csv("Account,x,Company", "43" + new string(',', 27), "44,x,Short Pty", string.Join(",", columns));

            // Shown so that the form's controls exist as windows before the grid is inspected.
            using (var form = new ImportCSV())
            {
                form.Show();
                // With the header box ticked, the first line of the file is skipped rather than
                // read as a client.
                Field<DevExpress.XtraEditors.CheckEdit>(form, "chkHeader").Checked = true;
                Field<OpenFileDialog>(form, "openFileDialogSIMS").FileName = file;
                // GetClientData reads the path set on the dialog, and every box it raises is
                // answered OK.
                List<string> shown = Answering(DialogResult.OK, () => Call(form, "GetClientData"));
                Assert.Contains(shown, s => s.StartsWith("Import completed"));
                // The customers grid, bound to the file's reader (not a list), shows nothing of it.
                DataGridView grid = Field<DevExpress.XtraGrid.GridControl>(form, "xdgCustomers").Controls.OfType<DataGridView>().Single();
                // Refresh lets the grid repaint from its data source before it is counted. A sum
                // of 0 means it has neither a column nor a row.
                form.Refresh();
                Assert.Equal(0, grid.ColumnCount + grid.RowCount);
            }

            // Single proves that, of the three data lines, only the complete one became a
            // customer.
            Customer customer = Assert.Single(Customers.FindBy(Constants.CustomerFields.MainName, company));
            // The account field "42" is stored as customer code "A42".
            Assert.Equal("A42", customer.CustCode);
            Assert.Equal("Newtown", customer.Suburb);
            Assert.Equal("Australia", customer.Country);
        }
    
        [Fact]
        public void EquipmentImportAddsNewPlantAndUpdatesExistingPlant()
        {
            // Saved first, so the import meets a row with the same PlantID to update.
            var existing = new Equipment { PlantID = Unique("P").ToUpper(), Descrip = "Old description" };
            Assert.True(Equipments.Save(ref existing));
            string added = Unique("P").ToUpper();
            // Two lines of three fields each (plant ID, description, an empty third). The header
            // box stays unticked, so both lines are read as data.
            string file = Csv(existing.PlantID + ",Water cart,", added + ",Grader 12H,");

            using (var form = new ImportCSV())
            {
                // This form is never shown; the importer works from the path alone.
                Field<OpenFileDialog>(form, "openFileDialogSIMS").FileName = file;
                List<string> shown = Answering(DialogResult.OK, () => Call(form, "GetEquipData"));
                // The count of 2 covers the updated plant and the added one alike.
                Assert.Contains(shown, s => s.StartsWith("Import completed: 2 records from"));
            }

            // Looked up by ID, so the check is on the very row saved above: its description now
            // comes from the file.
            Assert.Equal("Water cart", Equipments.FindByID(existing.ID).Descrip);
            // The new plant ID appears exactly once and carries the file's description.
            Equipment equipment = Assert.Single(Equipments.FindBy(Constants.EquipmentFields.PlantID, added));
            Assert.Equal("Grader 12H", equipment.Descrip);
        }

        /// <summary>
        /// Runs one fixed-layout importer, named by its private method, on a file with the header
        /// box left untouched, and returns the boxes seen. The tests below rely on the first line
        /// being read as data. The form is disposed before returning.
        /// </summary>
        private static List<string> RunImporter(string worker, string file)
        {
            using (var form = new ImportCSV())
            {
                Field<OpenFileDialog>(form, "openFileDialogSIMS").FileName = file;
                return Answering(DialogResult.OK, () => Call(form, worker));
            }
        }

        [Fact]
        public void StockImportStripsQuotesAndSkipsDeletedCodes()
        {
            // The code is lower-case ("s" plus hex digits) and the other starts with DELETED. Only
            // one record is counted, so the DELETED line is passed over.
            string code = Unique("s"), deleted = "DELETED" + Unique("");
            Assert.Contains(RunImporter("GetStockData", Csv(code + ",\"Hose clamp 20mm\"", deleted + ",Old item")), s => s.EndsWith(": 1 records imported"));

            // Found by its upper-cased code, so the importer stores stock codes in upper case, and
            // the description has lost its surrounding quotes.
            StockItem item = Assert.Single(StockItems.FindBy(Constants.StockItemFields.StockCode, code.ToUpper()));
            Assert.Equal("Hose clamp 20mm", item.Description);
            Assert.Empty(StockItems.FindBy(Constants.StockItemFields.StockCode, deleted));
        }

        [Fact]
        public void StockImportKeepsThePricesOfAnExistingItem()
        {
            // The existing item carries a cost of 12.50 and a sell price of 19.95, which the
            // two-field line has no columns for.
            var existing = new StockItem { StockCode = Unique("S").ToUpper(), Description = "Old", ProductCost = 12.50m, SellPrice = 19.95m };
            Assert.True(StockItems.Save(ref existing));
            RunImporter("GetStockData", Csv(existing.StockCode + ",Hose clamp 25mm"));

            // The description follows the file, while both prices stay at 12.50 and 19.95: the
            // update leaves them as they were.
            StockItem item = StockItems.FindByID(existing.ID);
            Assert.Equal("Hose clamp 25mm", item.Description);
            Assert.Equal(12.50m, item.ProductCost);
            Assert.Equal(19.95m, item.SellPrice);
        }

        [Fact]
        public void EmployeeImportJoinsSuburbAndState()
        {
            string surname = Unique("Lee");
            // One line of nine fields with no header. The asserts read field 0 as AKA, fields 3
            // and 4 as the suburb, and field 8 as the email.
            List<string> shown = RunImporter("GetEmployeeData", Csv("Ann," + surname + ",1 High St,Dubbo,NSW,2830,0400111222,0268000000,ann@example.com"));

            Employee employee = Assert.Single(Employees.FindBy(Constants.EmployeeFields.Surname, surname));
            Assert.Equal("Ann", employee.AKA);
            // Fields 3 and 4 are joined with one space into Suburb.
            Assert.Equal("Dubbo NSW", employee.Suburb);
            Assert.Equal("ann@example.com", employee.Email);
            Assert.Contains(shown, s => s.StartsWith("Import completed: 1 records from"));
        }

        [Fact]
        public void ProjectImportAddsNewProjectsAndLeavesExistingOnes()
        {
            var existing = new Project { ProjectNum = Unique("PR"), Description = "Kept" };
            Assert.True(Projects.Save(ref existing));
            string added = Unique("PR"), blank = Unique("PR");
            // Builds a full 17-field project line: field 5 gives client ID 7, field 9 the PO value
            // 1500.50 and field 16 the comments.
            Func<string, string, string> line = (num, desc) =>
                num + ",2024-02-01,," + desc + ",2,7,Jo,0400,PO-1,1500.50,2024-02-02,3,2024-06-30,,,,Night shift";
            // A row with empty status, client and supervisor is added with 0 in each and the import goes on.
            RunImporter("GetProjectData", Csv(line(existing.ProjectNum, "Changed"), blank + ",2024-02-01,,Spare,,,Jo,,,,,,,,,,", line(added, "Haul road")));
            // The spare row sits between the other two, so the project added after it also shows
            // the import went on past it.
            Project spare = Assert.Single(Projects.FindBy(Constants.ProjectFields.ProjectNum, blank));
            Assert.Equal(new[] { 0, 0, 0 }, new[] { spare.Status, spare.ClientID, spare.Supervisor });

            // The existing project's line says Changed, yet its description stays Kept: existing
            // projects are left alone, unlike existing plant.
            Assert.Equal("Kept", Projects.FindByID(existing.ID).Description);
            Project project = Assert.Single(Projects.FindBy(Constants.ProjectFields.ProjectNum, added));
            Assert.Equal("Haul road", project.Description);
            Assert.Equal(7, project.ClientID);
            // The text 1500.50 is read as a decimal.
            Assert.Equal(1500.50m, project.POValue);
            Assert.Equal("Night shift", project.Comments);
        }

        [Fact]
        public void JobImportLooksUpStatusPeopleAndPlantByName()
        {
            // Saved to get an ID; the imported job must hold that ID, not the PlantID text.
            var equipment = new Equipment { PlantID = Unique("P").ToUpper() };
            Assert.True(Equipments.Save(ref equipment));
            // Job status IDs are the status numbers the user gives, not identities.
            var status = new NorlaVio.BusinessEntities.JobStatuses { ID = new Random().Next(100000, 1000000), StatusCode = "IMP", JobStatus = Unique("Waiting "), BackColor1 = "White", BackColor2 = "White", ForeColor = "Black", Font = "Tahoma" };
            Assert.True(NorlaVio.BusinessLogicLayer.JobStatuses.Save(ref status));
            var tech = new Employee { EmpCode = Unique("E"), AKA = Unique("Tech") };
            Assert.True(Employees.Save(ref tech));
            string description = Unique("Replace hydraulic hose ");
            // 30 empty fields. Index 3 holds the status by name, 8 and 9 the employee's AKA, 13
            // the plant ID, 23 the flag and 29 the comment.
            var columns = Enumerable.Repeat("", 30).ToArray();
            columns[3] = status.JobStatus; columns[4] = description; columns[8] = tech.AKA; columns[9] = tech.AKA;
            columns[13] = equipment.PlantID; columns[23] = "false"; columns[29] = "Imported comment";
            RunImporter("GetJobData", Csv(string.Join(",", columns)));

            Job job = Assert.Single(Jobs.FindBy(Constants.JobFields.Descrip, description));
            // Each name has become an ID: the status name the status number, the AKA the employee
            // ID for both taken by and allocated to, and the plant ID the equipment row's ID in
            // SerialNum.
            Assert.Equal(status.ID, job.JobStatus);
            Assert.Equal(tech.ID, job.TakenBy);
            Assert.Equal(tech.ID, job.AllocatedTo);
            Assert.Equal(equipment.ID, job.SerialNum);
            // The text "false" is read into FTF as false.
            Assert.False(job.FTF);
            Assert.Equal("Imported comment", job.JobComments);
        }

        /// <summary>The wizard stepped to its mapping page for a CSV (with a header line) onto the table given (its letter): welcome (file), table, mapping.</summary>
        private static ImportWiz WizardMapping(string file, string table)
        {
            // The database globals are set before the wizard is built, so it sees them from its
            // first use.
            GlobalVars.gstrDatabaseName = "NorlaVio";
            GlobalVars.gstrDatabaseUserID = "sa";
            GlobalVars.gstrDatabasePassword = "test";
            var wizard = new ImportWiz();
            var pages = Field<DevExpress.XtraWizard.WizardControl>(wizard, "wizardControl");
            // The path is put into both the dialog and the box that shows it, before the first
            // page is left.
            Field<OpenFileDialog>(wizard, "ofdCSV").FileName = file;
            Field<DevExpress.XtraEditors.ButtonEdit>(wizard, "btnImportFile").Text = file;
            // Ticked because these CSVs start with column names, which the mapping works from.
            Field<DevExpress.XtraEditors.CheckEdit>(wizard, "chkHeader").Checked = true;
            // Welcome page to table page.
            pages.PerformNext();
            Field<DevExpress.XtraEditors.RadioGroup>(wizard, "rgImportTables").EditValue = table;
            // Table page to mapping page, with the table chosen by its letter: S for suppliers and
            // A for assets in these tests.
            pages.PerformNext();
            // Returned on the mapping page; the caller owns the wizard and disposes it.
            return wizard;
        }

        /// <summary>
        /// Maps a CSV onto Suppliers (auto-mapped when no pairs are given) and steps the wizard on through options and
        /// import. Returns the message boxes shown, then the count the last page shows.
        /// </summary>
        private static List<string> ImportSuppliers(string file, params string[] csvToSql)
        {
            using (var wizard = WizardMapping(file, "S"))
            {
                var pages = Field<DevExpress.XtraWizard.WizardControl>(wizard, "wizardControl");
                // Auto-mapping is on only when no pairs are given; otherwise each pair is mapped
                // by hand below.
                Field<DevExpress.XtraEditors.CheckEdit>(wizard, "chkAutoMap").Checked = csvToSql.Length == 0;
                // The mapping grid is bound to a table of the target's fields, one row per field
                // with its ColumnName and DataType.
                var schema = (System.Data.DataTable)Field<DevExpress.XtraGrid.GridControl>(wizard, "xdg").DataSource;
                foreach (string pair in csvToSql)
                {
                    // Each pair is "CSV column>table field", so "Town>Suburb" splits into Town and
                    // Suburb; neither name may contain >.
                    string[] names = pair.Split('>');
                    // Single fails the test if the table has no field of that name.
                    System.Data.DataRow column = schema.Rows.Cast<System.Data.DataRow>().Single(r => (string)r["ColumnName"] == names[1]);
                    // doMapping takes the table field first, then the CSV column, then the field's
                    // type name from the schema row.
                    Call(wizard, "doMapping", names[1], names[0], column["DataType"].ToString());
                }
                // Mapping page to options, then options to the import page; the third Next, with
                // boxes answered OK, runs the import.
                pages.PerformNext();
                pages.PerformNext();
                List<string> shown = Answering(DialogResult.OK, () => pages.PerformNext());
                // The count the last page shows is appended after the boxes, so Last() reads it.
                shown.Add(Field<DevExpress.XtraEditors.TextEdit>(wizard, "txtImportedNum").Text);
                return shown;
            }
        }

        [Fact]
        public void WizardMapsOtherColumnNamesOntoSuppliers()
        {
            string name = Unique("Supplier ");
            string file = Csv("Trading Name,Town,Phone No", name + ",Mudgee,0263720000");

            // One data line gives "1 rows processed"; the three pairs map columns whose names
            // differ from the fields.
            Assert.Equal("1 rows processed", ImportSuppliers(file, "Trading Name>SupplierName", "Town>Suburb", "Phone No>Phone").Last());

            Supplier supplier = Assert.Single(Suppliers.FindBy(Constants.SupplierFields.SupplierName, name));
            Assert.Equal("Mudgee", supplier.Suburb);
            Assert.Equal("0263720000", supplier.Phone);
        }

        [Fact]
        public void WizardAutoMapsColumnsNamedAsTheTableFields()
        {
            string name = Unique("Supplier ");
            // The header names equal the field names, so auto-mapping alone pairs them.
            ImportSuppliers(Csv("SupplierName,Suburb", name + ",Orange"));

            Assert.Equal("Orange", Assert.Single(Suppliers.FindBy(Constants.SupplierFields.SupplierName, name)).Suburb);
        }

        [Fact]
        public void WizardListsTheAutoMappedFieldsByTheirText()
        {
            using (var wizard = WizardMapping(Csv("SupplierName,Suburb", "Tip Top,Orange"), "S"))
            {
                wizard.Show();
                // Ticking auto-map fills the list of pairs at once, before any Next.
                Field<DevExpress.XtraEditors.CheckEdit>(wizard, "chkAutoMap").Checked = true;

                DataGridView mapped = Field<DevExpress.XtraGrid.GridControl>(wizard, "xdgMap").Controls.OfType<DataGridView>().Single();
                // Each row reads "CSV column -> table field", in the CSV's column order.
                Assert.Equal(new[] { "SupplierName -> SupplierName", "Suburb -> Suburb" }, mapped.Rows.Cast<DataGridViewRow>().Select(r => r.Cells[0].FormattedValue));
            }
        }

        [Fact]
        public void WizardOverwritesTheAssetWithTheSamePlantID()
        {
            // Saved first, with customer and client set, so the wizard meets a row with this
            // PlantID.
            var existing = new Equipment { PlantID = Unique("P").ToUpper(), Descrip = "Old", CustomerID = 1, ClientID = 1 };
            Assert.True(Equipments.Save(ref existing));
            using (var wizard = WizardMapping(Csv("PlantID,Descrip", existing.PlantID + ",Grader 12H"), "A"))
            {
                var pages = Field<DevExpress.XtraWizard.WizardControl>(wizard, "wizardControl");
                Field<DevExpress.XtraEditors.CheckEdit>(wizard, "chkAutoMap").Checked = true;
                // With overwrite ticked, a line whose PlantID already exists replaces that asset's
                // values.
                Field<DevExpress.XtraEditors.CheckEdit>(wizard, "chkOverWrite").Checked = true;
                pages.PerformNext();
                pages.PerformNext();
                Answering(DialogResult.OK, () => pages.PerformNext());
            }

            // Single shows the line updated the row rather than adding a second one with the same
            // PlantID.
            Assert.Equal("Grader 12H", Assert.Single(Equipments.FindBy(Constants.EquipmentFields.PlantID, existing.PlantID)).Descrip);
        }

        [Fact]
        public void WizardReportsALineItCannotConvertAndSkipsIt()
        {
            string good = Unique("Camp "), bad = Unique("Camp ");
            // The second line's Beds value, "twelve", is not a number, while NumBeds takes one.
            string file = Csv("Name,Beds", good + ",12", bad + ",twelve");

            List<string> shown = ImportSuppliers(file, "Name>SupplierName", "Beds>NumBeds");

            // The conversion failure is reported in an Import Error box that names the NumBeds
            // column.
            Assert.Contains(shown, s => s.StartsWith("Import Error: Column: 'NumBeds'"));
            // The good line is still imported with 12 beds, while the bad line adds no supplier at
            // all, not even with its name.
            Assert.Equal(12, Assert.Single(Suppliers.FindBy(Constants.SupplierFields.SupplierName, good)).NumBeds);
            Assert.Empty(Suppliers.FindBy(Constants.SupplierFields.SupplierName, bad));
        }
    }
}
