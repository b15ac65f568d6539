/*
 * Maps rows of the Products table to Product objects and back, using static methods that each take
 * a connection from DataConnection.Connection(), build one SQL statement, open the connection, run
 * the statement and let the using block dispose the connection before returning. Reads pass every
 * row through ToObject, which turns it into a Product by looking up columns by name. The results
 * then go through LoadObjects or LoadObject, and all rows are materialized while the connection is
 * still open. Writes bind each Product property to a named parameter, with the image turned into
 * bytes first. Insert also reads back the identity the database generated. Column names come from
 * the private static string fields, while the SelectBy overloads take their filter and sort
 * columns from the Constants.ProductFields enum, so both must spell the table's column names
 * exactly.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using DotNetHelpers.UltimateImageResizer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Holds no instance state: every member is static, and the only shared data are the name
    /// strings below, which no code in this class reassigns.
    /// </summary>
    public class Products : DataAccessObject
    {
        #region Constants

        // Table name
        private static string _tableName = "Products";

        // Database field names
        private static string _ID = "ID";
        /// <summary>
        /// These strings are spliced straight into the SQL text of Insert and Update and into
        /// ToObject's column lookups, so each one must match a column name exactly. The @
        /// placeholders and AddParameter names are separate literals, so renaming a field here does
        /// not rename its parameter.
        /// </summary>
        private static string _ProductDesc = "ProductDesc";
        private static string _PrintDesc = "PrintDesc";
        private static string _BarCode = "BarCode";
        private static string _SupplierID = "SupplierID";
        private static string _SupplierCode = "SupplierCode";
        private static string _DeptID = "DeptID";
        private static string _GroupID = "GroupID";
        private static string _AreaID = "AreaID";
        private static string _CategoryID = "CategoryID";
        private static string _Active = "Active";
        private static string _TrackStock = "TrackStock";
        private static string _Extras = "Extras";
        /// <summary>
        /// From here through AverageSellprice, and for the cost and quantity columns below,
        /// ToObject reads the values with decimal.Parse, so the database must return them as
        /// numbers whose text form decimal.Parse accepts.
        /// </summary>
        private static string _RRPPrice = "RRPPrice";
        private static string _SellPrice = "SellPrice";
        private static string _Price4 = "Price4";
        private static string _Price5 = "Price5";
        private static string _Price6 = "Price6";
        private static string _DiscountPrice = "DiscountPrice";
        private static string _SpecialPrice = "SpecialPrice";
        private static string _WebPrice = "WebPrice";
        private static string _OnSpecial = "OnSpecial";
        private static string _AverageSellprice = "AverageSellprice";
        private static string _NoGST = "NoGST";
        private static string _OnHandQty = "OnHandQty";
        private static string _OnOrderQty = "OnOrderQty";
        private static string _ReOrderQty = "ReOrderQty";
        private static string _ReOrderLevel = "ReOrderLevel";
        private static string _AutoReOrder = "AutoReOrder";
        private static string _ProductCost = "ProductCost";
        private static string _LastCost = "LastCost";
        private static string _AverageCost = "AverageCost";
        private static string _TotalPurchased = "TotalPurchased";
        private static string _LastPurchased = "LastPurchased";
        private static string _LastSold = "LastSold";
        private static string _TotalSold = "TotalSold";
        private static string _Comments = "Comments";
        /// <summary>
        /// ProductImage is the one column bound with an explicit DbType.Binary and read back by
        /// casting to byte[] rather than by parsing text, so the table column must hold binary
        /// data.
        /// </summary>
        private static string _ProductImage = "ProductImage";
        private static string _SellUnit = "SellUnit";
        private static string _BuyUnit = "BuyUnit";
        private static string _SellBuyUnits = "SellBuyUnits";
        private static string _LocationRow = "LocationRow";
        private static string _LocationBin = "LocationBin";
        private static string _LocationBay = "LocationBay";
        private static string _WineID = "WineID";
        private static string _ExciseID = "ExciseID";
        private static string _AutoAdjustPrice = "AutoAdjustPrice";
        private static string _AdjustPercentage = "AdjustPercentage";
        private static string _NotSoldByWeight = "NotSoldByWeight";
        private static string _FullDesc = "FullDesc";
        private static string _CountDown = "CountDown";
        private static string _CountDownNum = "CountDownNum";
        private static string _DisplayOnWeb = "DisplayOnWeb";
        private static string _WebID = "WebID";
        private static string _UpdateToWeb = "UpdateToWeb";
        private static string _TillID = "TillID";
        private static string _Wholesaled = "Wholesaled";
        private static string _LinkedProductID = "LinkedProductID";
        private static string _LinkQty = "LinkQty";

        #endregion

        #region Select methods

        /// <summary>
        /// Select all records from the Products table.
        /// </summary>
        /// <returns>Returns a List of Product objects.</returns>
        public static List<Product> SelectAll()
        {
            // SelectAll runs SELECT * FROM Products with no WHERE or ORDER BY, so the list holds
            // every row in whatever order the database returns them; an empty table gives an empty
            // list, not null.
            List<Product> products = new List<Product>();

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = "SELECT * FROM " + _tableName;

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Open the database connection
                connection.Open();
                // The reader is read to the end inside the using block, because disposing the
                // connection at the closing brace ends any further reading from it.
                IDataReader reader = command.ExecuteReader();

                // Read moves forward one row per call and returns false after the last one, so the
                // loop adds exactly one Product per returned row.
                while (reader.Read())
                {
                    // ToObject looks each column up by name, so the column order that SELECT *
                    // produces does not matter, but every column ToObject reads must be present in
                    // the result.
                    products.Add(ToObject(reader));
                }
            }
            // Return the list
            return LoadObjects(products);
        }

        /// <summary>
        /// Select a record by its primarykey field(ID).
        /// </summary>
        /// <param name="id">Value of the ID in the database.</param>
        /// <returns>Return a Product object.</returns>
        public static Product SelectById(int id)
        {
            // Starts as a fresh Product so that, when no row matches, the ID test after the loop
            // can tell that nothing was read.
            Product Product = new Product();

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                DataAccessObject.AddParameter(command, "ID", id);

                // Open the database connection
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // The id is bound as the parameter @ID rather than formatted into the SQL text.
                // The loop keeps only the last row read, so if several rows shared the id, the
                // later ones would replace the earlier ones.
                while (reader.Read())
                {
                    // ToObject builds a new Product for each row, so this assignment replaces the
                    // placeholder instance instead of filling it in.
                    Product = ToObject(reader);
                }
            }
            // When no row is read, Product keeps the ID of a new Product, so this test returns
            // null only if that default is not positive. A stored row whose ID is zero or negative
            // is also returned as null. A real match passes through LoadObject, which hands back
            // the same instance.
            if (Product.ID > 0)
            {
                return LoadObject(Product);
            }

            // Callers must check for null here: a missing id does not throw.
            return null;
        }

        /// <summary>
        /// Select a record by a field in the Products table.
        /// </summary>
        /// <param name="fieldName">Name of the database field.</param>
        /// <param name="value">Value of the database field.</param>
        /// <returns>Returns a List of Product objects.</returns>
        public static List<Product> SelectBy(Constants.ProductFields fieldName, Object value)
        {
            // fieldName is an enum value, and string concatenation inserts its member name. For
            // example, a member named DeptID with value 3 builds SELECT * FROM Products WHERE
            // DeptID = @value with 3 bound to @value. This works only when the enum member is
            // spelled exactly like a column.
            List<Product> Products = new List<Product>();

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                AddParameter(command, "@value", value);

                // Open the database connection
                connection.Open();
                // Only the compared value is passed as a parameter. The column name comes from the
                // enum's text, so the enum decides which columns can be searched.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    // Each row is turned into a Product and appended in the order the reader
                    // returns them, which is unspecified here because this overload has no ORDER
                    // BY.
                    Products.Add(ToObject(reader));
                }
            }
            // Return the list
            return LoadObjects(Products);
        }

        /// <summary>
        /// Select a record by a field in the Products table, with different operator (=,>, etc).
        /// </summary>
        /// <param name="fieldName">Name of the database field.</param>
        /// <param name="operatorType">Operator type</param>
        /// <param name="value">Value of the database field.</param>
        /// <returns>Returns a List of Product objects.</returns>
        public static List<Product> SelectBy(Constants.ProductFields fieldName, string operatorType, object value)
        {
            // The SQL matches the two-argument overload, except that the text CheckOperator
            // returns for operatorType sits between the column name and @value. The comparison
            // therefore depends entirely on that returned text, while the value itself is still
            // bound as a parameter.
            List<Product> products = new List<Product>();

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                AddParameter(command, "@value", value);

                // Open the database connection
                connection.Open();
                // As in the other selects, all rows are read into the list before the connection
                // is disposed at the end of the using block.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    products.Add(ToObject(reader));
                }
            }
            // Return the list
            return LoadObjects(products);
        }

        /// <summary>
        /// Select a record by a field in the Products table.
        /// </summary>
        /// <param name="fieldName">Name of the database field.</param>
        /// <param name="value">Value of the database field.</param>
        /// <param name="sortField">Field to sort by.</param>
        /// <returns>Returns a List of Product objects.</returns>
        public static List<Product> SelectBy(Constants.ProductFields fieldName, Object value, Constants.ProductFields sortField)
        {
            // sortField becomes a column name in the same way as fieldName, and an ORDER BY
            // without a direction sorts ascending. For example, a filter on a member named DeptID
            // sorted by a member named ProductDesc gives WHERE DeptID = @value ORDER BY
            // ProductDesc.
            List<Product> Products = new List<Product>();

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                AddParameter(command, "@value", value);

                // Open the database connection
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // Rows arrive already sorted by the database. The loop appends them in the order
                // read, and LoadObjects copies them in that same order, so the caller sees the
                // sorted sequence.
                while (reader.Read())
                {
                    Products.Add(ToObject(reader));
                }
            }
            // Return the list
            return LoadObjects(Products);
        }

        /// <summary>
        /// Select a record by a field in the Products table, with different operator (=,>, etc).
        /// </summary>
        /// <param name="fieldName">Name of the database field.</param>
        /// <param name="operatorType">Operator type</param>
        /// <param name="value">Value of the database field.</param>
        /// <param name="sortField">Field to sort by.</param>
        /// <returns>Returns a List of Product objects.</returns>
        public static List<Product> SelectBy(Constants.ProductFields fieldName, string operatorType, object value, Constants.ProductFields sortField)
        {
            // Combines the operator and sort variants: the column name, CheckOperator's text,
            // @value and the sort column appear in that order. If CheckOperator returned > for a
            // filter on a member named SellPrice sorted by ProductDesc, the statement would end
            // WHERE SellPrice > @value ORDER BY ProductDesc.
            List<Product> products = new List<Product>();

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                AddParameter(command, "@value", value);

                // Open the database connection
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // The result holds only the rows that passed the comparison, in the order given by
                // sortField.
                while (reader.Read())
                {
                    products.Add(ToObject(reader));
                }
            }
            // Return the list
            return LoadObjects(products);
        }
        #endregion


        #region Insert, Update, Delete methods

        /// <summary>
        /// Insert a record into the Products table.
        /// </summary>
        /// <param name="product">Product object to insert.</param>
        /// <returns>Returns a boolean value indicating the success of the transaction.</returns>
        public static bool Insert(ref Product product)
        {
            // Create an int to hold the number of rows updated
            int rowsUpdated = 0;

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = "INSERT INTO " + _tableName + " (" + _ProductDesc + ", " + _PrintDesc + ", " + _BarCode + ", " + _SupplierID + ", " + _SupplierCode + ", " + _DeptID + ", " + _GroupID + ", " + _AreaID + ", " + _CategoryID + ", " + _Active + ", " + _TrackStock + ", " + _Extras + ", " + _RRPPrice + ", " + _SellPrice + ", " + _Price4 + ", " + _Price5 + ", " + _Price6 + ", " + _DiscountPrice + ", " + _SpecialPrice + ", " + _WebPrice + ", " + _OnSpecial + ", " + _AverageSellprice + ", " + _NoGST + ", " + _OnHandQty + ", " + _OnOrderQty + ", " + _ReOrderQty + ", " + _ReOrderLevel + ", " + _AutoReOrder + ", " + _ProductCost + ", " + _LastCost + ", " + _AverageCost + ", " + _TotalPurchased + ", " + _LastPurchased + ", " + _LastSold + ", " + _TotalSold + ", " + _Comments + ", " + _ProductImage + ", " + _SellUnit + ", " + _BuyUnit + ", " + _SellBuyUnits + ", " + _LocationRow + ", " + _LocationBin + ", " + _LocationBay + ", " + _WineID + ", " + _ExciseID + ", " + _AutoAdjustPrice + ", " + _AdjustPercentage + ", " + _NotSoldByWeight + ", " + _FullDesc + ", " + _CountDown + ", " + _CountDownNum + ", " + _DisplayOnWeb + ", " + _WebID + ", " + _UpdateToWeb + ", " + _TillID + ", " + _Wholesaled + ", " + _LinkedProductID + ", " + _LinkQty + ") VALUES (@ProductDesc, @PrintDesc, @BarCode, @SupplierID, @SupplierCode, @DeptID, @GroupID, @AreaID, @CategoryID, @Active, @TrackStock, @Extras, @RRPPrice, @SellPrice, @Price4, @Price5, @Price6, @DiscountPrice, @SpecialPrice, @WebPrice, @OnSpecial, @AverageSellprice, @NoGST, @OnHandQty, @OnOrderQty, @ReOrderQty, @ReOrderLevel, @AutoReOrder, @ProductCost, @LastCost, @AverageCost, @TotalPurchased, @LastPurchased, @LastSold, @TotalSold, @Comments, @ProductImage, @SellUnit, @BuyUnit, @SellBuyUnits, @LocationRow, @LocationBin, @LocationBay, @WineID, @ExciseID, @AutoAdjustPrice, @AdjustPercentage, @NotSoldByWeight, @FullDesc, @CountDown, @CountDownNum, @DisplayOnWeb, @WebID, @UpdateToWeb, @TillID, @Wholesaled, @LinkedProductID, @LinkQty) SET @ID = SCOPE_IDENTITY();";

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                DataAccessObject.AddParameter(command, "ProductDesc", product.ProductDesc);
                // Each column in the INSERT list gets one parameter here, in the same order as the
                // VALUES placeholders. A column added to the SQL without a matching AddParameter
                // call leaves an undeclared @ name, and the database rejects the statement when it
                // runs.
                DataAccessObject.AddParameter(command, "PrintDesc", product.PrintDesc);
                DataAccessObject.AddParameter(command, "BarCode", product.BarCode);
                DataAccessObject.AddParameter(command, "SupplierID", product.SupplierID);
                DataAccessObject.AddParameter(command, "SupplierCode", product.SupplierCode);
                DataAccessObject.AddParameter(command, "DeptID", product.DeptID);
                DataAccessObject.AddParameter(command, "GroupID", product.GroupID);
                DataAccessObject.AddParameter(command, "AreaID", product.AreaID);
                DataAccessObject.AddParameter(command, "CategoryID", product.CategoryID);
                // Boolean properties such as Active, TrackStock and Extras are bound as they are.
                // ToObject later reads them back through bool.Parse on their text form.
                DataAccessObject.AddParameter(command, "Active", product.Active);
                DataAccessObject.AddParameter(command, "TrackStock", product.TrackStock);
                DataAccessObject.AddParameter(command, "Extras", product.Extras);
                DataAccessObject.AddParameter(command, "RRPPrice", product.RRPPrice);
                DataAccessObject.AddParameter(command, "SellPrice", product.SellPrice);
                DataAccessObject.AddParameter(command, "Price4", product.Price4);
                DataAccessObject.AddParameter(command, "Price5", product.Price5);
                DataAccessObject.AddParameter(command, "Price6", product.Price6);
                DataAccessObject.AddParameter(command, "DiscountPrice", product.DiscountPrice);
                DataAccessObject.AddParameter(command, "SpecialPrice", product.SpecialPrice);
                DataAccessObject.AddParameter(command, "WebPrice", product.WebPrice);
                DataAccessObject.AddParameter(command, "OnSpecial", product.OnSpecial);
                DataAccessObject.AddParameter(command, "AverageSellprice", product.AverageSellprice);
                DataAccessObject.AddParameter(command, "NoGST", product.NoGST);
                DataAccessObject.AddParameter(command, "OnHandQty", product.OnHandQty);
                DataAccessObject.AddParameter(command, "OnOrderQty", product.OnOrderQty);
                DataAccessObject.AddParameter(command, "ReOrderQty", product.ReOrderQty);
                DataAccessObject.AddParameter(command, "ReOrderLevel", product.ReOrderLevel);
                DataAccessObject.AddParameter(command, "AutoReOrder", product.AutoReOrder);
                DataAccessObject.AddParameter(command, "ProductCost", product.ProductCost);
                DataAccessObject.AddParameter(command, "LastCost", product.LastCost);
                DataAccessObject.AddParameter(command, "AverageCost", product.AverageCost);
                DataAccessObject.AddParameter(command, "TotalPurchased", product.TotalPurchased);
                // LastPurchased and LastSold are bound from the product's date properties here,
                // while ToObject reads them back through their text form, which can lose precision
                // on the way back.
                DataAccessObject.AddParameter(command, "LastPurchased", product.LastPurchased);
                DataAccessObject.AddParameter(command, "LastSold", product.LastSold);
                DataAccessObject.AddParameter(command, "TotalSold", product.TotalSold);
                DataAccessObject.AddParameter(command, "Comments", product.Comments);
                // The image is converted to bytes by imageToByteArray and bound with an explicit
                // DbType.Binary, unlike the other parameters, whose types are left to
                // AddParameter.
                DataAccessObject.AddParameter(command, "ProductImage", DataAccessObject.imageToByteArray(product.ProductImage), DbType.Binary);
                DataAccessObject.AddParameter(command, "SellUnit", product.SellUnit);
                DataAccessObject.AddParameter(command, "BuyUnit", product.BuyUnit);
                DataAccessObject.AddParameter(command, "SellBuyUnits", product.SellBuyUnits);
                DataAccessObject.AddParameter(command, "LocationRow", product.LocationRow);
                DataAccessObject.AddParameter(command, "LocationBin", product.LocationBin);
                DataAccessObject.AddParameter(command, "LocationBay", product.LocationBay);
                DataAccessObject.AddParameter(command, "WineID", product.WineID);
                DataAccessObject.AddParameter(command, "ExciseID", product.ExciseID);
                DataAccessObject.AddParameter(command, "AutoAdjustPrice", product.AutoAdjustPrice);
                DataAccessObject.AddParameter(command, "AdjustPercentage", product.AdjustPercentage);
                DataAccessObject.AddParameter(command, "NotSoldByWeight", product.NotSoldByWeight);
                DataAccessObject.AddParameter(command, "FullDesc", product.FullDesc);
                DataAccessObject.AddParameter(command, "CountDown", product.CountDown);
                DataAccessObject.AddParameter(command, "CountDownNum", product.CountDownNum);
                DataAccessObject.AddParameter(command, "DisplayOnWeb", product.DisplayOnWeb);
                DataAccessObject.AddParameter(command, "WebID", product.WebID);
                DataAccessObject.AddParameter(command, "UpdateToWeb", product.UpdateToWeb);
                DataAccessObject.AddParameter(command, "TillID", product.TillID);
                DataAccessObject.AddParameter(command, "Wholesaled", product.Wholesaled);
                DataAccessObject.AddParameter(command, "LinkedProductID", product.LinkedProductID);
                // LinkQty is the last column in both lists. Any new column belongs in the column
                // list, in the VALUES list, in a matching AddParameter call, and in Update and
                // ToObject as well.
                DataAccessObject.AddParameter(command, "LinkQty", product.LinkQty);
                
                // Add the Out param and store it in a variable
                DataAccessObject.AddParameter(command, _ID, null, DbType.Int32, ParameterDirection.Output);
                // The output parameter is fetched again by name from command.Parameters so its
                // Value can be read after execution. Its name, _ID, matches the @ID that the
                // trailing SET statement assigns.
                IDataParameter outParam = (IDataParameter)command.Parameters[_ID];

                // Open the database connection
                connection.Open();
                // The ID column is left out of the INSERT list because the database generates it.
                // SCOPE_IDENTITY() returns the identity produced in this same scope, so inserts
                // made by other sessions or by triggers do not leak into @ID. rowsUpdated receives
                // the row count that ExecuteNonQuery reports.
                rowsUpdated = command.ExecuteNonQuery();
                // The new ID is written onto the caller's product only after the statement has
                // run. If @ID came back as DBNull, the (int) unboxing would throw
                // InvalidCastException. An exception from ExecuteNonQuery skips this line, so
                // product.ID keeps its earlier value.
                product.ID = (int)outParam.Value;
            }
            // Update/Insert successful?
            return (rowsUpdated > 0);
        }

        /// <summary>
        /// Update a record in the Products table.
        /// </summary>
        /// <param name="product">Product object to update.</param>
        /// <returns>Returns a boolean value indicating the success of the transaction.</returns>
        public static bool Update(Product product)
        {
            // Create an int to hold the number of rows updated
            int rowsUpdated = 0;

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = "UPDATE " + _tableName + " SET "+ _ProductDesc + "=@ProductDesc, "+ _PrintDesc + "=@PrintDesc, "+ _BarCode + "=@BarCode, "+ _SupplierID + "=@SupplierID, "+ _SupplierCode + "=@SupplierCode, "+ _DeptID + "=@DeptID, "+ _GroupID + "=@GroupID, "+ _AreaID + "=@AreaID, "+ _CategoryID + "=@CategoryID, "+ _Active + "=@Active, "+ _TrackStock + "=@TrackStock, "+ _Extras + "=@Extras, "+ _RRPPrice + "=@RRPPrice, "+ _SellPrice + "=@SellPrice, "+ _Price4 + "=@Price4, "+ _Price5 + "=@Price5, "+ _Price6 + "=@Price6, "+ _DiscountPrice + "=@DiscountPrice, "+ _SpecialPrice + "=@SpecialPrice, "+ _WebPrice + "=@WebPrice, "+ _OnSpecial + "=@OnSpecial, "+ _AverageSellprice + "=@AverageSellprice, "+ _NoGST + "=@NoGST, "+ _OnHandQty + "=@OnHandQty, "+ _OnOrderQty + "=@OnOrderQty, "+ _ReOrderQty + "=@ReOrderQty, "+ _ReOrderLevel + "=@ReOrderLevel, "+ _AutoReOrder + "=@AutoReOrder, "+ _ProductCost + "=@ProductCost, "+ _LastCost + "=@LastCost, "+ _AverageCost + "=@AverageCost, "+ _TotalPurchased + "=@TotalPurchased, "+ _LastPurchased + "=@LastPurchased, "+ _LastSold + "=@LastSold, "+ _TotalSold + "=@TotalSold, "+ _Comments + "=@Comments, "+ _ProductImage + "=@ProductImage, "+ _SellUnit + "=@SellUnit, "+ _BuyUnit + "=@BuyUnit, "+ _SellBuyUnits + "=@SellBuyUnits, "+ _LocationRow + "=@LocationRow, "+ _LocationBin + "=@LocationBin, "+ _LocationBay + "=@LocationBay, "+ _WineID + "=@WineID, "+ _ExciseID + "=@ExciseID, "+ _AutoAdjustPrice + "=@AutoAdjustPrice, "+ _AdjustPercentage + "=@AdjustPercentage, "+ _NotSoldByWeight + "=@NotSoldByWeight, "+ _FullDesc + "=@FullDesc, "+ _CountDown + "=@CountDown, "+ _CountDownNum + "=@CountDownNum, "+ _DisplayOnWeb + "=@DisplayOnWeb, "+ _WebID + "=@WebID, "+ _UpdateToWeb + "=@UpdateToWeb, "+ _TillID + "=@TillID, "+ _Wholesaled + "=@Wholesaled, "+ _LinkedProductID + "=@LinkedProductID, "+ _LinkQty + "=@LinkQty WHERE " + _ID + "=@ID";

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                DataAccessObject.AddParameter(command, "ID", product.ID);
                // Apart from ID, which is used only in the WHERE clause so the key itself never
                // changes, this list mirrors Insert one for one. A column added to one statement
                // must also be added to the other and to ToObject, or it will be written but never
                // read back, or read but never saved.
                DataAccessObject.AddParameter(command, "ProductDesc", product.ProductDesc);
                DataAccessObject.AddParameter(command, "PrintDesc", product.PrintDesc);
                DataAccessObject.AddParameter(command, "BarCode", product.BarCode);
                DataAccessObject.AddParameter(command, "SupplierID", product.SupplierID);
                DataAccessObject.AddParameter(command, "SupplierCode", product.SupplierCode);
                DataAccessObject.AddParameter(command, "DeptID", product.DeptID);
                DataAccessObject.AddParameter(command, "GroupID", product.GroupID);
                DataAccessObject.AddParameter(command, "AreaID", product.AreaID);
                DataAccessObject.AddParameter(command, "CategoryID", product.CategoryID);
                DataAccessObject.AddParameter(command, "Active", product.Active);
                DataAccessObject.AddParameter(command, "TrackStock", product.TrackStock);
                DataAccessObject.AddParameter(command, "Extras", product.Extras);
                DataAccessObject.AddParameter(command, "RRPPrice", product.RRPPrice);
                DataAccessObject.AddParameter(command, "SellPrice", product.SellPrice);
                DataAccessObject.AddParameter(command, "Price4", product.Price4);
                DataAccessObject.AddParameter(command, "Price5", product.Price5);
                DataAccessObject.AddParameter(command, "Price6", product.Price6);
                DataAccessObject.AddParameter(command, "DiscountPrice", product.DiscountPrice);
                DataAccessObject.AddParameter(command, "SpecialPrice", product.SpecialPrice);
                DataAccessObject.AddParameter(command, "WebPrice", product.WebPrice);
                DataAccessObject.AddParameter(command, "OnSpecial", product.OnSpecial);
                DataAccessObject.AddParameter(command, "AverageSellprice", product.AverageSellprice);
                DataAccessObject.AddParameter(command, "NoGST", product.NoGST);
                DataAccessObject.AddParameter(command, "OnHandQty", product.OnHandQty);
                DataAccessObject.AddParameter(command, "OnOrderQty", product.OnOrderQty);
                DataAccessObject.AddParameter(command, "ReOrderQty", product.ReOrderQty);
                DataAccessObject.AddParameter(command, "ReOrderLevel", product.ReOrderLevel);
                DataAccessObject.AddParameter(command, "AutoReOrder", product.AutoReOrder);
                DataAccessObject.AddParameter(command, "ProductCost", product.ProductCost);
                DataAccessObject.AddParameter(command, "LastCost", product.LastCost);
                DataAccessObject.AddParameter(command, "AverageCost", product.AverageCost);
                DataAccessObject.AddParameter(command, "TotalPurchased", product.TotalPurchased);
                DataAccessObject.AddParameter(command, "LastPurchased", product.LastPurchased);
                DataAccessObject.AddParameter(command, "LastSold", product.LastSold);
                DataAccessObject.AddParameter(command, "TotalSold", product.TotalSold);
                DataAccessObject.AddParameter(command, "Comments", product.Comments);
                // Every column, the image included, is rewritten on each call from the product's
                // current values. A Product that was only partly filled in therefore overwrites
                // the stored data with whatever its properties hold.
                DataAccessObject.AddParameter(command, "ProductImage", DataAccessObject.imageToByteArray(product.ProductImage), DbType.Binary);
                DataAccessObject.AddParameter(command, "SellUnit", product.SellUnit);
                DataAccessObject.AddParameter(command, "BuyUnit", product.BuyUnit);
                DataAccessObject.AddParameter(command, "SellBuyUnits", product.SellBuyUnits);
                DataAccessObject.AddParameter(command, "LocationRow", product.LocationRow);
                DataAccessObject.AddParameter(command, "LocationBin", product.LocationBin);
                DataAccessObject.AddParameter(command, "LocationBay", product.LocationBay);
                DataAccessObject.AddParameter(command, "WineID", product.WineID);
                DataAccessObject.AddParameter(command, "ExciseID", product.ExciseID);
                DataAccessObject.AddParameter(command, "AutoAdjustPrice", product.AutoAdjustPrice);
                DataAccessObject.AddParameter(command, "AdjustPercentage", product.AdjustPercentage);
                DataAccessObject.AddParameter(command, "NotSoldByWeight", product.NotSoldByWeight);
                DataAccessObject.AddParameter(command, "FullDesc", product.FullDesc);
                DataAccessObject.AddParameter(command, "CountDown", product.CountDown);
                DataAccessObject.AddParameter(command, "CountDownNum", product.CountDownNum);
                DataAccessObject.AddParameter(command, "DisplayOnWeb", product.DisplayOnWeb);
                DataAccessObject.AddParameter(command, "WebID", product.WebID);
                DataAccessObject.AddParameter(command, "UpdateToWeb", product.UpdateToWeb);
                DataAccessObject.AddParameter(command, "TillID", product.TillID);
                DataAccessObject.AddParameter(command, "Wholesaled", product.Wholesaled);
                DataAccessObject.AddParameter(command, "LinkedProductID", product.LinkedProductID);
                DataAccessObject.AddParameter(command, "LinkQty", product.LinkQty);


                // Open the database connection
                connection.Open();
                // An ID that matches no row affects zero rows, so the method returns false instead
                // of throwing.
                rowsUpdated = command.ExecuteNonQuery();
            }
            // Update/Insert successful?
            return (rowsUpdated > 0);
        }

        /// <summary>
        /// Delete a record from the Products table.
        /// </summary>
        /// <param name="product">Product object to delete.</param>
        /// <returns>Returns a boolean value indicating the success of the transaction.</returns>
        public static bool Delete(Product product)
        {
            // Create an int to hold the number of rows updated
            int rowsUpdated = 0;

            // Create an ADO.NET connection
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL query to be exectued
                string strSQL = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                // Create a command that has a connection to open and a SQL query to execute
                IDbCommand command = DataConnection.Command(connection, strSQL);

                // Add parameters to the command
                DataAccessObject.AddParameter(command, "ID", product.ID);

                // Open the database connection
                connection.Open();
                // Only product.ID is used to choose the row; all other properties are ignored. A
                // missing row gives zero affected rows and a false result.
                rowsUpdated = command.ExecuteNonQuery();
            }

            // Update/Insert successful?
            return (rowsUpdated > 0);
        }
        #endregion

        #region Other

        /// <summary>
        /// Transfer data from a reader object to a Product object.
        /// </summary>
        /// <param name="reader">Reader object containing the record.</param>
        /// <returns>Returns a Product object.</returns>
        private static Product ToObject(IDataReader reader)
        {
            // Columns that are NULL are skipped, so those properties keep whatever value a new
            // Product gives them; ProductImage is the one exception, set explicitly below.
            Product product = new Product();

            // ID is parsed without a DBNull check, so it must never be NULL: DBNull.ToString()
            // returns an empty string, and int.Parse throws FormatException on it.
            product.ID = int.Parse(reader[_ID].ToString());
            if (reader[_ProductDesc] != DBNull.Value) { product.ProductDesc = reader[_ProductDesc].ToString(); }
            if (reader[_PrintDesc] != DBNull.Value) { product.PrintDesc = reader[_PrintDesc].ToString(); }
            if (reader[_BarCode] != DBNull.Value) { product.BarCode = reader[_BarCode].ToString(); }
            // Each value is formatted to text and parsed back into the property's type. int.Parse
            // accepts only whole-number text, so a decimal column holding 5.0 would format as 5.0
            // and throw FormatException.
            if (reader[_SupplierID] != DBNull.Value) { product.SupplierID = int.Parse(reader[_SupplierID].ToString()); }
            if (reader[_SupplierCode] != DBNull.Value) { product.SupplierCode = reader[_SupplierCode].ToString(); }
            if (reader[_DeptID] != DBNull.Value) { product.DeptID = int.Parse(reader[_DeptID].ToString()); }
            if (reader[_GroupID] != DBNull.Value) { product.GroupID = int.Parse(reader[_GroupID].ToString()); }
            if (reader[_AreaID] != DBNull.Value) { product.AreaID = int.Parse(reader[_AreaID].ToString()); }
            if (reader[_CategoryID] != DBNull.Value) { product.CategoryID = int.Parse(reader[_CategoryID].ToString()); }
            // bool.Parse accepts only True or False text (any case, with surrounding spaces
            // allowed), which is what a bit column yields as a .NET bool. An integer column
            // holding 1 would format as 1 and throw FormatException.
            if (reader[_Active] != DBNull.Value) { product.Active = bool.Parse(reader[_Active].ToString()); }
            if (reader[_TrackStock] != DBNull.Value) { product.TrackStock = bool.Parse(reader[_TrackStock].ToString()); }
            if (reader[_Extras] != DBNull.Value) { product.Extras = bool.Parse(reader[_Extras].ToString()); }
            // decimal.Parse uses the current culture, the same one ToString just used. A value
            // such as 12.50 therefore round-trips even under a culture whose decimal separator is
            // a comma, because both steps use the comma.
            if (reader[_RRPPrice] != DBNull.Value) { product.RRPPrice = decimal.Parse(reader[_RRPPrice].ToString()); }
            if (reader[_SellPrice] != DBNull.Value) { product.SellPrice = decimal.Parse(reader[_SellPrice].ToString()); }
            if (reader[_Price4] != DBNull.Value) { product.Price4 = decimal.Parse(reader[_Price4].ToString()); }
            if (reader[_Price5] != DBNull.Value) { product.Price5 = decimal.Parse(reader[_Price5].ToString()); }
            if (reader[_Price6] != DBNull.Value) { product.Price6 = decimal.Parse(reader[_Price6].ToString()); }
            if (reader[_DiscountPrice] != DBNull.Value) { product.DiscountPrice = decimal.Parse(reader[_DiscountPrice].ToString()); }
            if (reader[_SpecialPrice] != DBNull.Value) { product.SpecialPrice = decimal.Parse(reader[_SpecialPrice].ToString()); }
            if (reader[_WebPrice] != DBNull.Value) { product.WebPrice = decimal.Parse(reader[_WebPrice].ToString()); }
            if (reader[_OnSpecial] != DBNull.Value) { product.OnSpecial = bool.Parse(reader[_OnSpecial].ToString()); }
            if (reader[_AverageSellprice] != DBNull.Value) { product.AverageSellprice = decimal.Parse(reader[_AverageSellprice].ToString()); }
            if (reader[_NoGST] != DBNull.Value) { product.NoGST = bool.Parse(reader[_NoGST].ToString()); }
            if (reader[_OnHandQty] != DBNull.Value) { product.OnHandQty = decimal.Parse(reader[_OnHandQty].ToString()); }
            if (reader[_OnOrderQty] != DBNull.Value) { product.OnOrderQty = decimal.Parse(reader[_OnOrderQty].ToString()); }
            if (reader[_ReOrderQty] != DBNull.Value) { product.ReOrderQty = decimal.Parse(reader[_ReOrderQty].ToString()); }
            if (reader[_ReOrderLevel] != DBNull.Value) { product.ReOrderLevel = decimal.Parse(reader[_ReOrderLevel].ToString()); }
            if (reader[_AutoReOrder] != DBNull.Value) { product.AutoReOrder = bool.Parse(reader[_AutoReOrder].ToString()); }
            if (reader[_ProductCost] != DBNull.Value) { product.ProductCost = decimal.Parse(reader[_ProductCost].ToString()); }
            if (reader[_LastCost] != DBNull.Value) { product.LastCost = decimal.Parse(reader[_LastCost].ToString()); }
            if (reader[_AverageCost] != DBNull.Value) { product.AverageCost = decimal.Parse(reader[_AverageCost].ToString()); }
            if (reader[_TotalPurchased] != DBNull.Value) { product.TotalPurchased = decimal.Parse(reader[_TotalPurchased].ToString()); }
            // DateTime.Parse reads the text that DateTime.ToString produced under the current
            // culture. That default text has no fractional seconds, so a stored time of
            // 10:15:30.750 comes back as 10:15:30.
            if (reader[_LastPurchased] != DBNull.Value) { product.LastPurchased = DateTime.Parse(reader[_LastPurchased].ToString()); }
            if (reader[_LastSold] != DBNull.Value) { product.LastSold = DateTime.Parse(reader[_LastSold].ToString()); }
            if (reader[_TotalSold] != DBNull.Value) { product.TotalSold = decimal.Parse(reader[_TotalSold].ToString()); }
            if (reader[_Comments] != DBNull.Value) { product.Comments = reader[_Comments].ToString(); }
            if (reader[_SellUnit] != DBNull.Value) { product.SellUnit = int.Parse(reader[_SellUnit].ToString()); }
            if (reader[_BuyUnit] != DBNull.Value) { product.BuyUnit = int.Parse(reader[_BuyUnit].ToString()); }
            if (reader[_SellBuyUnits] != DBNull.Value) { product.SellBuyUnits = decimal.Parse(reader[_SellBuyUnits].ToString()); }
            if (reader[_LocationRow] != DBNull.Value) { product.LocationRow = int.Parse(reader[_LocationRow].ToString()); }
            if (reader[_LocationBin] != DBNull.Value) { product.LocationBin = int.Parse(reader[_LocationBin].ToString()); }
            // LocationBay is kept as text, while LocationRow and LocationBin are parsed as
            // integers, so only those two must hold whole numbers.
            if (reader[_LocationBay] != DBNull.Value) { product.LocationBay = reader[_LocationBay].ToString(); }
            if (reader[_WineID] != DBNull.Value) { product.WineID = int.Parse(reader[_WineID].ToString()); }
            if (reader[_ExciseID] != DBNull.Value) { product.ExciseID = int.Parse(reader[_ExciseID].ToString()); }
            if (reader[_AutoAdjustPrice] != DBNull.Value) { product.AutoAdjustPrice = bool.Parse(reader[_AutoAdjustPrice].ToString()); }
            if (reader[_AdjustPercentage] != DBNull.Value) { product.AdjustPercentage = decimal.Parse(reader[_AdjustPercentage].ToString()); }
            if (reader[_NotSoldByWeight] != DBNull.Value) { product.NotSoldByWeight = bool.Parse(reader[_NotSoldByWeight].ToString()); }
            if (reader[_FullDesc] != DBNull.Value) { product.FullDesc = reader[_FullDesc].ToString(); }
            if (reader[_CountDown] != DBNull.Value) { product.CountDown = bool.Parse(reader[_CountDown].ToString()); }
            if (reader[_CountDownNum] != DBNull.Value) { product.CountDownNum = int.Parse(reader[_CountDownNum].ToString()); }
            if (reader[_DisplayOnWeb] != DBNull.Value) { product.DisplayOnWeb = bool.Parse(reader[_DisplayOnWeb].ToString()); }
            if (reader[_WebID] != DBNull.Value) { product.WebID = int.Parse(reader[_WebID].ToString()); }
            if (reader[_UpdateToWeb] != DBNull.Value) { product.UpdateToWeb = bool.Parse(reader[_UpdateToWeb].ToString()); }
            if (reader[_TillID] != DBNull.Value) { product.TillID = int.Parse(reader[_TillID].ToString()); }
            if (reader[_Wholesaled] != DBNull.Value) { product.Wholesaled = bool.Parse(reader[_Wholesaled].ToString()); }
            if (reader[_LinkedProductID] != DBNull.Value) { product.LinkedProductID = int.Parse(reader[_LinkedProductID].ToString()); }
            if (reader[_LinkQty] != DBNull.Value) { product.LinkQty = decimal.Parse(reader[_LinkQty].ToString()); }

            // The image is read last and cast directly to byte[] instead of being parsed. The
            // explicit else branch makes a row without an image always yield ProductImage = null,
            // whatever a new Product holds.
            if (reader[_ProductImage] != DBNull.Value) { product.ProductImage = byteArrayToImage((byte[])reader[_ProductImage]); } else {product.ProductImage = null;}

            return product;
        }

        /// <summary>
        /// Load a single object.
        /// </summary>
        /// <param name="product">Product object.</param>
        /// <returns>Returns a Product object.</returns>
        private static Product LoadObject(Product product)
        {
            // Returns its argument unchanged, so SelectById and LoadObjects hand back the same
            // instances that ToObject built.
            return product;
        }

        /// <summary>
        /// Load a collection of objects.
        /// </summary>
        /// <param name="products">List of Product objects.</param>
        /// <returns>Return a List of Products objects.</returns>
        private static List<Product> LoadObjects(List<Product> products)
        {
            // Create a new list to hold the objects
            List<Product> Products = new List<Product>();

            // Load each object and store it in the new list
            foreach (Product product in products)
            {
                // LoadObjects fills a new list, so the caller gets a different List object from
                // the one the select method filled. It holds the same Product instances in the
                // same order, and an empty input gives an empty list.
                Products.Add(LoadObject(product));
            }

            // Return the list of loaded objects
            return Products;
        }
        #endregion
    }
}
