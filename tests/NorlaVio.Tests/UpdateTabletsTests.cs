/*
 * Checks that transferring one project writes only its linked, still existing equipment and its
 * active staff into the tablet database file. The test builds that project's links on the server
 * database, then points settings row 1 at a new empty folder. It runs the transfer and reads the
 * resulting file back through Column. Equipment that is not linked, or that was deleted, and an
 * inactive employee are each expected to be left out.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.IO;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>
    /// UpdateTablets (010): a project's data copied from the SQL Server stand-in into the tablet database.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class UpdateTabletsTests
    {
        /// <summary>
        /// xUnit makes a new instance for each test, so the database is started before every test.
        /// </summary>
        public UpdateTabletsTests()
        {
            Database.Start();
        }

        /// <summary>
        /// Opens its own connection to the given file and returns the first column of each row as a
        /// string, in the order the query yields them.
        /// </summary>
        private static List<string> Column(string file, string sql)
        {
            var values = new List<string>();
            using (var connection = new SqlCeConnection("Data Source=" + file))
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
        public void TransferWritesTheProjectsAssetsAndActiveStaffToTheTabletFile()
        {
            // The folder ends with a separator because the tablet file name is appended to it
            // directly below.
            string folder = Path.Combine(Path.GetTempPath(), "NorlaVio.Tablet." + Guid.NewGuid().ToString("N")) + Path.DirectorySeparatorChar;
            Directory.CreateDirectory(folder);
            JalnoLor_Sy settings = JalnoLor_Sys.FindByID(1);
            settings.AIDataPath = folder;
            Assert.True(JalnoLor_Sys.Save(ref settings));

            var project = new Project { ProjectNum = "T" + Guid.NewGuid().ToString("N").Substring(0, 8), Description = "Tablet project" };
            Assert.True(Projects.Save(ref project));
            var onSite = new Equipment { PlantID = "T" + Guid.NewGuid().ToString("N").Substring(0, 8), Descrip = "Drill rig" };
            Assert.True(Equipments.Save(ref onSite));
            var elsewhere = new Equipment { PlantID = "T" + Guid.NewGuid().ToString("N").Substring(0, 8), Descrip = "Grader" };
            Assert.True(Equipments.Save(ref elsewhere));
            var link = new ProjectEquipment { ProjectID = project.ID, EquipID = onSite.ID };
            Assert.True(ProjectEquipments.Save(ref link));
            // A link to equipment since deleted from the server is passed over.
            var gone = new Equipment { PlantID = "T" + Guid.NewGuid().ToString("N").Substring(0, 8), Descrip = "Scrapped" };
            Assert.True(Equipments.Save(ref gone));
            var stale = new ProjectEquipment { ProjectID = project.ID, EquipID = gone.ID };
            // The link is saved before its equipment is deleted, so the project keeps a link to a
            // missing row.
            Assert.True(ProjectEquipments.Save(ref stale) && Equipments.Delete(gone));
            // The first user the schema script creates is on the project too.
            var first = new ProjectEmployee { ProjectID = project.ID, EmpID = Employees.GetIDByEmpCode("admin") };
            Assert.True(ProjectEmployees.Save(ref first));
            var active = new Employee { Surname = "Active", Active = true };
            var left = new Employee { Surname = "Left", Active = false };
            foreach (Employee employee in new[] { active, left })
            {
                // The text fields the copy shortens, as the employee screen saves them.
                employee.EmpCode = "T" + Guid.NewGuid().ToString("N").Substring(0, 8);
                employee.AKA = employee.Email = employee.Mobile = employee.Home = employee.Address = employee.Suburb = employee.PostCode = employee.Allergies = employee.Medications = "";
                // A foreach variable cannot be passed by ref, so it is copied into a local first.
                Employee saved = employee;
                Assert.True(Employees.Save(ref saved));
                var member = new ProjectEmployee { ProjectID = project.ID, EmpID = employee.ID };
                Assert.True(ProjectEmployees.Save(ref member));
            }

            new UpdateTablets.Program().TransferNorlaVioDataToSDF(project.ID);

            string file = folder + "NorlaVioRO.sdf";
            Assert.Equal(new[] { onSite.PlantID }, Column(file, "SELECT PlantID FROM Equipment"));
            // Rows are ordered by ID, so admin, created first by the schema script, comes before
            // the active employee; the inactive one must be absent.
            Assert.Equal(new[] { "admin", active.EmpCode }, Column(file, "SELECT EmpCode FROM Employees ORDER BY ID"));
            // Only the presence of the project number is checked, not how many project rows there
            // are.
            Assert.Contains(project.ProjectNum, Column(file, "SELECT ProjectNum FROM Projects"));
        }
    }
}
