/*
 * Drives the editor and browse forms through their own fields: controls are reached by name
 * through Field, toolbar items are clicked through Click, and results are checked with the
 * business-logic finders after the form closes. Confirmation and modal boxes are answered by a 200
 * ms timer that polls Application.OpenForms while the click runs.
 */
using System;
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
    /// The existing 018 screens driven under Xvfb against the SQL Server stand-in: a lookup editor on BaseCRUD, a big
    /// editor (the customer record) and a browse list on BaseForm.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class ScreenTests
    {
        /// <summary>
        /// Runs before each test, as xUnit builds a new instance per test method, and sets
        /// administrator rights so no screen refuses an action.
        /// </summary>
        public ScreenTests()
        {
            Database.Start();
            GlobalVars.gcEffectivePermissions = Permissions.Administrator;
            GlobalVars.gintSecurityLevel = 5;
        }

        /// <summary>
        /// GetField on one type does not return private fields declared on its base classes, so the
        /// loop walks from the runtime type up through BaseType. Fields declared on a base form are
        /// found that way. It throws MissingFieldException, naming the type and field, if none
        /// matches.
        /// </summary>
        private static T Field<T>(object form, string name)
        {
            for (Type t = form.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
                if (f != null) return (T)f.GetValue(form);
            }
            throw new MissingFieldException(form.GetType().Name, name);
        }

        /// <summary>Clicks a toolbar item; a confirmation box it raises is answered Yes.</summary>
        private static void Click(Form form, string item)
        {
            // While the item's action runs, each tick answers every other visible form. It clicks
            // a button reading Yes once & mnemonics are stripped, and closes a form that has no
            // such button.
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f != form && f.Visible).ToList())
                {
                    Button yes = f.Controls.OfType<Button>().FirstOrDefault(b => b.Text.Replace("&", "") == "Yes");
                    if (yes != null) yes.PerformClick(); else f.Close();
                }
            };
            timer.Start();
            Field<DevExpress.XtraBars.BarItem>(form, item).PerformClick();
            // DoEvents lets pending messages run before the timer is stopped.
            Application.DoEvents();
            timer.Stop();
            timer.Dispose();
        }

        [Fact]
        public void LookupEditorSavesLoadsAndDeletesItsRecord()
        {
            // Five hex characters keep the code unique per run; the lookup by code below relies on
            // it.
            string code = "U" + Guid.NewGuid().ToString("N").Substring(0, 5);
            using (var editor = new CRUDUOM(0))
            {
                editor.Show();
                Field<TextEdit>(editor, "txtUOMCode").Text = code;
                Field<TextEdit>(editor, "txtUOMDescrip").Text = "Boxes of ten";
                Click(editor, "btnSave");
            }
            // Assert.Single also proves exactly one unit of measure was saved with the code.
            UOM saved = Assert.Single(UOMs.FindBy(UOMFields.UOMCode, code));
            Assert.Equal("Boxes of ten", saved.UOMDescrip);

            // Opening the editor with the saved ID must load its description back into the field.
            using (var editor = new CRUDUOM(saved.ID))
            {
                editor.Show();
                Assert.Equal("Boxes of ten", Field<TextEdit>(editor, "txtUOMDescrip").Text);
                Click(editor, "btnDelete");
            }
            Assert.Empty(UOMs.FindBy(UOMFields.UOMCode, code));
        }

        [Fact]
        public void CustomerEditorSavesANewCustomerAndRefusesToDeleteOneWithJobs()
        {
            string name = "Customer " + Guid.NewGuid().ToString("N").Substring(0, 6);
            using (var editor = new CRUDCustomer(0))
            {
                editor.Show();
                Field<TextEdit>(editor, "txtMainName").Text = name;
                Field<TextEdit>(editor, "txtSuburb").Text = "Ipswich";
                Click(editor, "btnSave");
            }
            Customer saved = Assert.Single(Customers.FindBy(CustomerFields.MainName, name));
            Assert.Equal("Ipswich", saved.Suburb);
            // Active was never set in the editor, yet a new customer must be saved as active.
            Assert.True(saved.Active);

            // A job tied to the customer is what the editor must refuse to delete around.
            var job = new Job { CustomerID = saved.ID, JobNum = "T" + saved.ID, Descrip = "Pump service" };
            Jobs.Save(ref job);
            using (var editor = new CRUDCustomer(saved.ID))
            {
                editor.Show();
                Assert.Equal(name, Field<TextEdit>(editor, "txtMainName").Text);
                Click(editor, "btnDelete");
            }
            // The customer still existing after Delete is the refusal; the job is removed
            // afterwards.
            Assert.NotNull(Customers.FindByID(saved.ID));
            Jobs.Delete(job);
        }

        [Fact]
        public void UnitMadeThroughControlFilesIsASellUnitOfTheStockItem()
        {
            string unit = "Unit " + Guid.NewGuid().ToString("N").Substring(0, 6);
            // The main form is never shown. The mnuUoM item opens modal forms, and the tick fills
            // and saves any CRUDUnit among them, then closes every modal form so the click can
            // return.
            using (var main = new NorlaVioMain())
            {
                var timer = new Timer { Interval = 200 };
                timer.Tick += (s, e) =>
                {
                    foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
                    {
                        if (f is CRUDUnit)
                        {
                            Field<TextEdit>(f, "txtUnitDesc").Text = unit;
                            Field<DevExpress.XtraBars.BarItem>(f, "btnSave").PerformClick();
                        }
                        f.Close();
                    }
                };
                timer.Start();
                Field<DevExpress.XtraBars.BarItem>(main, "mnuUoM").PerformClick();
                timer.Stop();
                timer.Dispose();
            }
            using (var stock = new CRUDStockItem(0))
            {
                stock.Show();
                // The sell-units lookup's inner ComboBox must list the unit just saved, by its
                // text.
                ComboBox sellUnits = Screens.All(Field<LookUpEdit>(stock, "xcbSellUnits")).OfType<ComboBox>().Single();
                Assert.Contains(unit, sellUnits.Items.Cast<object>().Select(i => i.ToString()));
            }
        }

        [Fact]
        public void WholeNumberTypedIntoASpinEditIsSaved()
        {
            string unit = "Unit " + Guid.NewGuid().ToString("N").Substring(0, 6);
            using (var editor = new CRUDUnit(0))
            {
                editor.Show();
                Field<TextEdit>(editor, "txtUnitDesc").Text = unit;
                // Typed into the box of the whole-number spin edit, then saved without leaving it.
                Screens.All(Field<SpinEdit>(editor, "spinReferUnit")).OfType<TextBox>().Single().Text = "12";
                // Saving with focus still in the box checks that the typed 12 is taken without a
                // focus change.
                Click(editor, "btnSave");
            }
            Assert.Equal(12, Assert.Single(Units.FindBy(UnitFields.UnitDesc, unit)).ReferUnit);
        }

        [Fact]
        public void OpportunitiesTabListsTheCustomersOpportunities()
        {
            var customer = new Customer { MainName = "Customer " + Guid.NewGuid().ToString("N").Substring(0, 6) };
            Customers.Save(ref customer);
            var opportunity = new Opportunity { CustomerID = customer.ID, OpportunityType = "Pump upgrade" };
            Opportunitys.Save(ref opportunity);
            using (var editor = new CRUDCustomer(customer.ID))
            {
                editor.Show();
                // Selecting the tab and then calling DoEvents lets the opportunities list fill
                // before it is read.
                Field<DevExpress.XtraTab.XtraTabControl>(editor, "xTabCustomers").SelectedTabPage = Field<DevExpress.XtraTab.XtraTabPage>(editor, "xtabOpportunities");
                Application.DoEvents();
                var listed = (Opportunity)Assert.Single(Field<BindingSource>(editor, "bsOpportunities").List);
                Assert.Equal(opportunity.ID, listed.ID);
            }
        }

        [Fact]
        public void AuditLogListShowsTheAuditRows()
        {
            // Writing one audit row first guarantees the list is not empty.
            Utils.UpdateAudit("Screen test " + Guid.NewGuid().ToString("N"), 1);
            using (var list = new BrowseAuditLogs())
            {
                list.Show();
                var rows = (System.Collections.IList)Field<BindingSource>(list, "bsAuditLogs").DataSource;
                // The list's row count must match every row AuditLogs.Find returns, not a filtered
                // subset.
                Assert.Equal(AuditLogs.Find().Count, rows.Count);
                Assert.True(rows.Count > 0);
            }
        }
    }
}
