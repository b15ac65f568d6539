/*
 * Round-trips Customer and Equipment records through the business layer against the database that
 * Database.Start launches. Each test saves, reads back, and where it deletes, checks that the
 * record is gone. The constructor runs before every test, but the server is only launched once.
 * All tests of a run share one database, so every key value gets a random suffix from Unique. The
 * collection attribute groups these tests with the screen tests, and xUnit runs a collection's
 * tests one after another.
 */
using System;
using System.Drawing;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>
    /// The NorlaVio business and data layers against the SQL Server stand-in, through SqlClient.
    /// </summary>
    [Collection("NorlaVio screens")]
    public class DatabaseTests
    {
        public DatabaseTests()
        {
            Database.Start();
        }

        /// <summary>
        /// Appends the first 8 hex digits of a new GUID, so Unique("P") gives a 9-character plant
        /// ID.
        /// </summary>
        private static string Unique(string prefix)
        {
            return prefix + Guid.NewGuid().ToString("N").Substring(0, 8);
        }

        [Fact]
        public void CustomerSavesFindsUpdatesAndDeletes()
        {
            string name = Unique("Acme ");
            var customer = new Customer { MainName = name, Surname = "Smith", Active = true, Credit = false, CustType = 3, Updated = new DateTime(2024, 3, 4, 5, 6, 7) };

            // Save takes the entity by ref and fills in the new ID, which the later lookups use.
            Assert.True(Customers.Save(ref customer));
            Assert.True(customer.ID > 0);

            Customer found = Customers.FindByID(customer.ID);
            Assert.Equal(name, found.MainName);
            Assert.True(found.Active);
            Assert.False(found.Credit);
            Assert.Equal(3, found.CustType);
            Assert.Equal(new DateTime(2024, 3, 4, 5, 6, 7), found.Updated);

            found.Active = false;
            // Saving an entity that already has an ID updates its row; the unchanged ID shows no
            // second row was added.
            Assert.True(Customers.Save(ref found));
            Assert.Equal(customer.ID, found.ID);
            Assert.False(Customers.FindByID(customer.ID).Active);
            // name is "Acme " plus 8 hex digits, so its first 10 characters keep 5 of them; the
            // LIKE pattern matches this customer alone unless another saved name shares those 5
            // digits.
            Assert.Single(Customers.FindBy(CustomerFields.MainName, "LIKE", name.Substring(0, 10) + "%"));

            Assert.True(Customers.Delete(found));
            Assert.Null(Customers.FindByID(customer.ID));
        }

        [Fact]
        public void EquipmentKeepsItsPhotoValueAndDate()
        {
            var photo = new Bitmap(4, 3);
            // After the round trip only the width and height are compared, not the red pixel.
            photo.SetPixel(1, 1, Color.Red);
            var equipment = new Equipment { PlantID = Unique("P"), Photo = photo, PurchaseValue = 1234.56m, AcquireDate = new DateTime(2020, 1, 2), Active = true };

            Assert.True(Equipments.Save(ref equipment));

            Equipment found = Equipments.FindByID(equipment.ID);
            Assert.Equal(equipment.PlantID, found.PlantID);
            Assert.Equal(4, found.Photo.Width);
            Assert.Equal(3, found.Photo.Height);
            Assert.Equal(1234.56m, found.PurchaseValue);
            Assert.Equal(new DateTime(2020, 1, 2), found.AcquireDate);
            Assert.True(found.Active);

            Assert.True(Equipments.Delete(found));
            Assert.Null(Equipments.FindByID(equipment.ID));
        }

        [Fact]
        public void EquipmentIsFoundByLatitudePrefix()
        {
            var equipment = new Equipment { PlantID = Unique("P"), Latitude = Unique("-33.") };
            Assert.True(Equipments.Save(ref equipment));

            // Latitude is "-33." plus 8 hex digits; its first 9 characters keep 5 of those digits,
            // a prefix that FindByLatLong must match with no longitude given.
            Equipment found = Equipments.FindByLatLong(equipment.Latitude.Substring(0, 9), null);

            Assert.Equal(equipment.ID, found.ID);
            Equipments.Delete(found);
        }

        [Fact]
        public void EquipmentIsReadWithSomeOrAllColumns()
        {
            var equipment = new Equipment { PlantID = Unique("P"), Descrip = "Water cart", Photo = new Bitmap(4, 3), AcquireDate = new DateTime(2020, 1, 2), Active = true };
            Assert.True(Equipments.Save(ref equipment));

            // Reads only the ID and Descrip columns, filtered by two field, operator and value
            // triples joined in one call; Single fails if the plant ID matched more than one
            // active row.
            Equipment some = Assert.Single(Equipments.FindDynamic("ID, Descrip", EquipmentFields.PlantID, "=", equipment.PlantID, EquipmentFields.Active, "=", true));
            Assert.Equal("Water cart", some.Descrip);
            // FindSomeFields("*") returns every equipment row, including those left by other
            // tests, so the predicate picks out this test's row before its photo and date are
            // checked.
            Equipment all = Assert.Single(Equipments.FindSomeFields("*"), e => e.ID == equipment.ID);
            Assert.Equal(equipment.PlantID, all.PlantID);
            Assert.Equal(4, all.Photo.Width);
            Assert.Equal(new DateTime(2020, 1, 2), all.AcquireDate);

            Equipments.Delete(equipment);
        }
    }
}
