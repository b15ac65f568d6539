/*
 * Checks the hand-off from the project and job screens to JalnoLor forms. A template with named
 * text fields is written to a temporary folder, the settings row is pointed at that folder, and
 * the screen's button is pressed. The opened form's field values are then read back by alias and
 * compared with the rows saved for the test, and the project case also reads the SQL Server
 * Compact file written to the same folder. Dialogs raised by a press are closed and their text
 * kept, and each test expects none.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>
    /// NorlaVio joined to JalnoLor under Xvfb: the project screen's JalnoLor button (tablet file, then the form) and
    /// the job screen's AI button, against the SQL Server stand-in with a small template named by the JalnoLor_Sys row.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class JalnoLorLinkTests : IDisposable
    {
        /// <summary>
        /// Each test instance gets its own folder; the trailing separator lets file names be
        /// appended directly, as folder + name.
        /// </summary>
        private readonly string folder = Path.Combine(Path.GetTempPath(), "NorlaVio.JalnoLor." + Guid.NewGuid().ToString("N")) + Path.DirectorySeparatorChar;
        /// <summary>
        /// Captions and control texts of the dialogs that Press closed.
        /// </summary>
        private readonly List<string> messages = new List<string>();

        public JalnoLorLinkTests()
        {
            Database.Start();
            GlobalVars.gcEffectivePermissions = Permissions.Administrator;
            Directory.CreateDirectory(folder);
            // Settings row 1 is pointed at the folder for both the form templates and the data
            // file, with Field.ActFrm as the form name, and saved before any screen is built.
            JalnoLor_Sy settings = JalnoLor_Sys.FindByID(1);
            settings.AIFormPath = settings.AIDataPath = folder;
            settings.AIFormName = "Field.ActFrm";
            Assert.True(JalnoLor_Sys.Save(ref settings));
        }

        public void Dispose()
        {
            // Copied with ToList because closing a window removes it from OpenForms.
            foreach (JalnoLor.SDKMainForm f in Application.OpenForms.Cast<Form>().OfType<JalnoLor.SDKMainForm>().ToList())
            {
                // Both keep-open flags are cleared and ForceClose set before Close is called on
                // each left-over SDK window.
                f.SDKDoNotClose = f.DoNotClose = false;
                f.ForceClose = true;
                f.Close();
            }
            // Recursive, so the template and the tablet file go with the folder.
            Directory.Delete(folder, true);
        }

        /// <summary>A template of one page whose text fields carry the given aliases.</summary>
        private void Template(string name, params string[] aliases)
        {
            // One filltext element per alias, stacked 22 units apart from y 20: the first at 20,
            // the third at 64, each 20 high and 300 wide.
            string fields = string.Concat(aliases.Select((a, i) => "<filltext Alias='" + a + "' x='140' y='" + (20 + 22 * i) + "' w='300' h='20'/>"));
            // Written under the given name into the folder AIFormPath points at.
            File.WriteAllText(folder + name, "<axml version='110'><page name='P1'>" + fields + "</page></axml>");
        }

        private static T Field<T>(object form, string name)
        {
            // Walks up the base types, because GetField on a derived type does not return private
            // fields declared on its base, such as those of BaseJob.
            for (Type t = form.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
                if (f != null) return (T)f.GetValue(form);
            }
            // Reached only when no type in the chain declares the name.
            throw new MissingFieldException(form.GetType().Name, name);
        }

        /// <summary>Runs a press; every message box it raises is closed and its text kept.</summary>
        private void Press(Action press)
        {
            // A 200 ms Windows Forms timer, whose ticks keep arriving inside any modal loop the
            // press starts.
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                // Only modal, visible forms are closed, so the JalnoLor form the press opens stays
                // for Value to read.
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal && f.Visible).ToList())
                {
                    // Kept as the caption, a colon, then the Text of each top-level control joined
                    // by spaces.
                    messages.Add(f.Text + ": " + string.Join(" ", f.Controls.Cast<Control>().Select(c => c.Text)));
                    f.Close();
                }
            };
            timer.Start();
            press();
            // One DoEvents after the press handles messages still queued before the timer is
            // stopped and disposed.
            Application.DoEvents();
            timer.Stop();
            timer.Dispose();
        }

        private static string Value(string alias)
        {
            // The last JalnoLor form in OpenForms is taken as the one the press opened. The alias
            // is turned into a field index, and that field's value is returned.
            JalnoLor.xmlForm form = Application.OpenForms.Cast<Form>().OfType<JalnoLor.xmlForm>().Last();
            return form.get_ES(form.FindIndexFromAlias(alias));
        }

        [Fact]
        public void ProjectButtonWritesTheTabletFileAndOpensTheFormWithTheProjectsValues()
        {
            // Written under the form name the settings row holds.
            Template("Field.ActFrm", "ReportType", "Client", "ProjectNum", "Supervisor", "Tech1", "tech1ID", "projectID", "PlantID", "Description1");
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            var type = new ProjectType { TypeCode = "PT" + tag.Substring(0, 4), Description = "Civil" };
            Assert.True(ProjectTypes.Save(ref type));
            var client = new Customer { MainName = "Client " + tag };
            Assert.True(Customers.Save(ref client));
            var boss = new Employee { Surname = "Boss", AKA = "Boss " + tag, EmpCode = "B" + tag, Active = true };
            var hand = new Employee { Surname = "Hand", AKA = "Hand " + tag, EmpCode = "H" + tag, Active = true };
            foreach (Employee e in new[] { boss, hand })
            {
                // Text fields are blanked so none is null when saved. A foreach variable can't be
                // passed by ref, so each employee goes through a local, and the later uses of
                // boss.ID and hand.ID rely on Save setting the ID on the object itself.
                e.Email = e.Mobile = e.Home = e.Address = e.Suburb = e.PostCode = e.Allergies = e.Medications = "";
                Employee saved = e;
                Assert.True(Employees.Save(ref saved));
            }
            var project = new Project { ProjectNum = "P" + tag, ProjectName = "Bridge", Description = "Bridge works", TypeID = type.ID, ClientID = client.ID, Supervisor = boss.ID, InkFieldEmail = "field@example.com" };
            Assert.True(Projects.Save(ref project));
            var member = new ProjectEmployee { ProjectID = project.ID, EmpID = hand.ID };
            Assert.True(ProjectEmployees.Save(ref member));
            var rig = new Equipment { PlantID = "R" + tag, Descrip = "Drill rig" };
            Assert.True(Equipments.Save(ref rig));
            var link = new ProjectEquipment { ProjectID = project.ID, EquipID = rig.ID };
            Assert.True(ProjectEquipments.Save(ref link));

            using (var screen = new CRUDProject(project.ID))
            {
                screen.Show();
                var tabs = Field<DevExpress.XtraTab.XtraTabControl>(screen, "xtabProjects");
                // Both tabs are shown in turn before the button is pressed.
                tabs.SelectedTabPage = Field<DevExpress.XtraTab.XtraTabPage>(screen, "xtabPeople");
                tabs.SelectedTabPage = Field<DevExpress.XtraTab.XtraTabPage>(screen, "xtabEquipment");
                Press(() => Field<DevExpress.XtraBars.BarItem>(screen, "btnJalnoLor").PerformClick());
                // No dialog was raised on the way to the form.
                Assert.Empty(messages);
                Assert.Equal(project.ProjectNum, Value("ProjectNum"));
                Assert.Equal(client.MainName, Value("Client"));
                // Tech1 holds the project member's AKA, and PlantID the linked equipment's plant
                // ID.
                Assert.Equal(hand.AKA, Value("Tech1"));
                Assert.Equal(rig.PlantID, Value("PlantID"));
            }
            // The tablet file in AIDataPath holds this project's equipment and staff.
            Assert.Equal(new[] { rig.PlantID }, Column("SELECT PlantID FROM Equipment"));
            Assert.Equal(new[] { hand.EmpCode }, Column("SELECT EmpCode FROM Employees"));
        }

        private List<string> Column(string sql)
        {
            var values = new List<string>();
            // The tablet file NorlaVioRO.sdf is opened in place in the folder, and each value of
            // the query's first column is returned as a string.
            using (var connection = new SqlCeConnection("Data Source=" + folder + "NorlaVioRO.sdf"))
            {
                connection.Open();
                using (var reader = new SqlCeCommand(sql, connection).ExecuteReader())
                {
                    while (reader.Read()) values.Add(Convert.ToString(reader[0]));
                }
            }
            return values;
        }

        [Fact]
        public void JobButtonOpensTheFormWithTheJobsValues()
        {
            Template("Field.ActFrm", "JobNum", "Customer", "SiteContactNum", "OrderNum", "dteJob", "Tech1", "JobDetails", "jobID", "TechEmail", "JobType", "formName");
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            var type = new JobType { TypeCode = "J" + tag.Substring(0, 4), Description = "Pump service " + tag };
            Assert.True(JobTypes.Save(ref type));
            var customer = new Customer { MainName = "Customer " + tag, Mobile = "0400 111 222" };
            Assert.True(Customers.Save(ref customer));
            var tech = new Employee { Surname = "Tech", AKA = "Tech " + tag, EmpCode = "T" + tag, Email = "tech@example.com", Active = true };
            // Text fields are blanked except the email, which TechEmail must show.
            tech.Mobile = tech.Home = tech.Address = tech.Suburb = tech.PostCode = tech.Allergies = tech.Medications = "";
            Assert.True(Employees.Save(ref tech));
            // Due in two days; its short date in the current culture is what dteJob must hold.
            var job = new Job { JobNum = "J" + tag, CustomerID = customer.ID, JobType = type.ID, AllocatedTo = tech.ID, DueDate = DateTime.Today.AddDays(2), Descrip = "Replace the seals", CustJobNum = "PO-" + tag };
            Assert.True(Jobs.Save(ref job));

            using (var screen = new BaseJob(job.ID))
            {
                screen.Show();
                // The runner's own folder holds no JalnoLor SDK.dll, so the screen gets the client it would create.
                typeof(BaseJob).GetField("AI", BindingFlags.Instance | BindingFlags.NonPublic).SetValue(screen, new JalnoLor.ClientAssembly());
                // btnAI is declared on BaseJob itself, which Field finds on the first pass.
                Press(() => Field<SimpleButton>(screen, "btnAI").PerformClick());
                Assert.Empty(messages);
                Assert.Equal(job.JobNum, Value("JobNum"));
                Assert.Equal(customer.MainName, Value("Customer"));
                // The site contact number shown is the customer's mobile.
                Assert.Equal(customer.Mobile, Value("SiteContactNum"));
                Assert.Equal(job.CustJobNum, Value("OrderNum"));
                Assert.Equal(job.DueDate.ToShortDateString(), Value("dteJob"));
                Assert.Equal(tech.AKA, Value("Tech1"));
                Assert.Equal("Replace the seals", Value("JobDetails"));
                // jobID holds the record ID as text, not the job number.
                Assert.Equal(job.ID.ToString(), Value("jobID"));
                Assert.Equal(tech.Email, Value("TechEmail"));
                Assert.Equal(type.Description, Value("JobType"));
            }
        }

        [Fact]
        public void JobButtonOfAJobWithNoJobTypeLoadedTakesTheTypeChosenInTheBox()
        {
            Template("Field.ActFrm", "JobNum", "JobType", "formName");
            string tag = Guid.NewGuid().ToString("N").Substring(0, 8);
            // AIForm1 names the same template file the settings row does.
            var type = new JobType { TypeCode = "J" + tag.Substring(0, 4), Description = "Pump service " + tag, AIForm1 = "Field.ActFrm" };
            Assert.True(JobTypes.Save(ref type));
            var customer = new Customer { MainName = "Customer " + tag };
            Assert.True(Customers.Save(ref customer));
            var tech = new Employee { Surname = "Tech", AKA = "Tech " + tag, EmpCode = "T" + tag, Email = "tech@example.com", Active = true };
            tech.Mobile = tech.Home = tech.Address = tech.Suburb = tech.PostCode = tech.Allergies = tech.Medications = "";
            Assert.True(Employees.Save(ref tech));
            // Saved with no job type, so the screen opens with none loaded.
            var job = new Job { JobNum = "J" + tag, CustomerID = customer.ID, AllocatedTo = tech.ID, DueDate = DateTime.Today.AddDays(2), Descrip = "Replace the seals" };
            Assert.True(Jobs.Save(ref job));

            using (var screen = new BaseJob(job.ID))
            {
                screen.Show();
                // The button shows, as it does with JalnoLor SDK.dll beside the program, and the screen gets its client.
                Field<SimpleButton>(screen, "btnAI").Visible = true;
                typeof(BaseJob).GetField("AI", BindingFlags.Instance | BindingFlags.NonPublic).SetValue(screen, new JalnoLor.ClientAssembly());
                // Edit mode is entered before the job type is set.
                Field<DevExpress.XtraBars.BarItem>(screen, "btnEdit").PerformClick();
                // Chosen in the box without opening its list, which alone loads the job type.
                Field<LookUpEdit>(screen, "xcbJobType").EditValue = type.ID;
                Press(() => Field<SimpleButton>(screen, "btnAI").PerformClick());
                Assert.Empty(messages);
                Assert.Equal(job.JobNum, Value("JobNum"));
                // JobType and formName both show the chosen type's description, so the type set in
                // the box is the one used.
                Assert.Equal(type.Description, Value("JobType"));
                Assert.Equal(type.Description, Value("formName"));
            }
        }
    }
}
