using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>Shared steps of the screen tests: the stand-in database, the administrator's login, and finding controls.</summary>
    public static class Screens
    {
        public static void LogInAsAdmin()
        {
            Database.Start();
            Employee admin = Employees.FindBy(EmployeeFields.EmpCode, "admin").Single();
            GlobalVars.gintUserID = admin.ID;
            GlobalVars.gstrUser = admin.AKA;
            GlobalVars.gcEffectivePermissions = Employees.FindEffectivePermissions(admin);
        }

        public static T Find<T>(Control root, string name) where T : Control
        {
            return (T)root.Controls.Find(name, true).Single();
        }

        /// <summary>The rows bound to the form's (first) grid.</summary>
        public static IList Rows(Control form)
        {
            GridControl grid = All(form).OfType<GridControl>().First();
            return ((BindingSource)grid.DataSource).List;
        }

        public static IEnumerable<Control> All(Control root)
        {
            foreach (Control c in root.Controls)
            {
                yield return c;
                foreach (Control inner in All(c)) yield return inner;
            }
        }

        public static T Field<T>(object form, string name)
        {
            for (Type t = form.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
                if (f != null) return (T)f.GetValue(form);
            }
            throw new MissingFieldException(form.GetType().Name, name);
        }

        /// <summary>Clicks a toolbar button; the confirmation box it raises is answered Yes.</summary>
        public static void ClickAnsweringYes(Form form, string button)
        {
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
            Field<BarItem>(form, button).PerformClick();
            Application.DoEvents();
            timer.Stop();
            timer.Dispose();
        }

        public static IEnumerable<BarItem> BarItems(Form form)
        {
            return Field<BarManager>(form, "barManager").Items.Cast<BarItem>();
        }
    }

    /// <summary>The editors and dialogs of 018, driven through their own controls over the stand-in database.</summary>
    [Collection("NorlaVio screens")]
    public class EditorTests
    {
        public EditorTests()
        {
            Screens.LogInAsAdmin();
        }

        [Fact]
        public void SupplierEditorSavesItsFieldsAndShowsThemAgain()
        {
            int id;
            using (CRUDSupplier editor = new CRUDSupplier(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "edtSupplierCode").EditValue = "ACME";
                Screens.Find<TextEdit>(editor, "edtSupplierName").EditValue = "Acme Supplies";
                Screens.Find<TextEdit>(editor, "edtPhone").EditValue = "07 5555 0101";
                Assert.True(editor.SaveRecord());
                id = editor.Record.ID;
            }

            Supplier saved = Suppliers.FindByID(id);
            Assert.Equal("Acme Supplies", saved.SupplierName);
            Assert.True(saved.Active);

            using (CRUDSupplier editor = new CRUDSupplier(id))
            {
                editor.Show();
                TextEdit name = Screens.Find<TextEdit>(editor, "edtSupplierName");
                Assert.Equal("Acme Supplies", name.Text);
                Assert.True(name.Properties.ReadOnly);
            }
        }

        [Fact]
        public void PersonSavedWithoutACodeGetsTheInitialsOfTheName()
        {
            string surname = "Doe" + Guid.NewGuid().ToString("N");
            using (CRUDEmployee editor = new CRUDEmployee(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "txtFirstNames").EditValue = "Jane";
                Screens.Find<TextEdit>(editor, "txtSurname").EditValue = surname;
                Screens.Find<LookUpEdit>(editor, "xcbRole").EditValue = Roles.Find()[0].ID;
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }

            Assert.Equal("JD", Employees.FindBy(EmployeeFields.Surname, surname).Single().EmpCode);
        }

        [Fact]
        public void AssetEditedAfterItsFirstSaveIsUpdatedNotAddedAgain()
        {
            Customer owner = new Customer { MainName = "Owner", Active = true };
            Customers.Save(ref owner);
            string plant = "P" + Guid.NewGuid().ToString("N").Substring(0, 10).ToUpper();
            using (CRUDEquipment editor = new CRUDEquipment(0))
            {
                editor.Show();
                Screens.Find<TextEdit>(editor, "txtPlantID").EditValue = plant;
                Screens.Find<LookUpEdit>(editor, "xcbOwners").EditValue = owner.ID;
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
                Screens.Field<BarItem>(editor, "btnEdit").PerformClick();
                Screens.Find<TextEdit>(editor, "txtDescrip").EditValue = "Water cart";
                Screens.Field<BarItem>(editor, "btnSave").PerformClick();
            }

            Assert.Equal("Water cart", Equipments.FindBy(EquipmentFields.PlantID, plant).Single().Descrip);
        }

        [Fact]
        public void PurchaseOrderForAStockItemStartsWithItsLineAndTotalsIt()
        {
            Supplier supplier = new Supplier { SupplierName = "Parts Co", Active = true };
            Suppliers.Save(ref supplier);
            StockItem filter = new StockItem { Description = "Oil filter", SupplierID = supplier.ID, ProductCost = 12.50m, SupplierItemCode = "OF-1" };
            StockItems.Save(ref filter);

            using (CRUDPurchaseOrder editor = new CRUDPurchaseOrder(0, supplier.ID, filter.ID, 4))
            {
                editor.Show();
                Assert.False(string.IsNullOrEmpty(editor.Record.PONumber));
                Assert.True(editor.SaveRecord());
                // Saving again totals the lines and adds no second line.
                Assert.True(editor.SaveRecord());

                List<PurchaseOrderItem> lines = PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, editor.Record.ID);
                PurchaseOrderItem line = Assert.Single(lines);
                Assert.Equal(filter.ID, line.ProductID);
                Assert.Equal(50m, line.ItemTotal);
                Assert.Equal(50m, PurchaseOrders.FindByID(editor.Record.ID).OrderTotal);
                Assert.Equal(supplier.ID, PurchaseOrders.FindByID(editor.Record.ID).SupplierID);
                Assert.Single(Screens.Rows(editor));
            }
        }

        [Fact]
        public void QuoteLineKeepsItsTotalAndTheQuoteSumsTheLines()
        {
            using (CRUDQuote editor = new CRUDQuote(0))
            {
                editor.Show();
                AddQuoteLine(editor, "1", "1250");
                Application.DoEvents();
                AddQuoteLine(editor, "10", "95.50");
                Assert.True(editor.SaveRecord());
                Assert.Equal(2205m, Quotes.FindByID(editor.Quote.ID).QuoteValue);
            }
        }

        /// <summary>Presses the quote's Add, types the line into its editor and saves it.</summary>
        private static void AddQuoteLine(CRUDQuote quote, string quantity, string cost)
        {
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                foreach (var line in Application.OpenForms.OfType<CRUDLookup<QuoteItem>>().Where(f => f.Visible).ToList())
                {
                    Screens.Find<TextEdit>(line, "edtQuantity").Text = quantity;
                    Screens.Find<TextEdit>(line, "edtItemCost").Text = cost;
                    line.SaveRecord();
                    line.Close();
                }
            };
            timer.Start();
            Screens.All(quote).OfType<SimpleButton>().First(b => b.Text == "Add").PerformClick();
            timer.Stop();
            timer.Dispose();
        }

        [Fact]
        public void ProcessJobPartsRaisesOneOrderPerSupplierForTheJob()
        {
            Supplier first = new Supplier { SupplierName = "First", Active = true };
            Supplier second = new Supplier { SupplierName = "Second", Active = true };
            Suppliers.Save(ref first);
            Suppliers.Save(ref second);
            StockItem a = new StockItem { Description = "Belt", SupplierID = first.ID, ProductCost = 10m, ReOrderQty = 3 };
            StockItem b = new StockItem { Description = "Hose", SupplierID = first.ID, ProductCost = 2m };
            StockItem c = new StockItem { Description = "Pump", SupplierID = second.ID, ProductCost = 100m, ReOrderQty = 1 };
            StockItems.Save(ref a);
            StockItems.Save(ref b);
            StockItems.Save(ref c);

            using (ProcessJobParts dialog = new ProcessJobParts(new List<StockItem> { a, b, c, a }, 4242))
            {
                dialog.Show();
                List<PurchaseOrder> orders = dialog.CreatePurchaseOrders();

                Assert.Equal(2, orders.Count);
                Assert.All(orders, o => Assert.Equal(4242, PurchaseOrders.FindByID(o.ID).JobID));
                PurchaseOrder firstOrder = orders.Single(o => o.SupplierID == first.ID);
                Assert.Equal(2, PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, firstOrder.ID).Count);
                // Belt: its re-order quantity of 3; hose: no re-order quantity, so one.
                Assert.Equal(32m, PurchaseOrders.FindByID(firstOrder.ID).OrderTotal);
                Assert.Equal(3m, StockItems.FindByID(a.ID).OnOrderQty);
                Assert.Equal(1m, StockItems.FindByID(b.ID).OnOrderQty);
            }
        }
    }
}
