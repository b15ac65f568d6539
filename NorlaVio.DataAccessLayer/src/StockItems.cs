/*
 * Maps rows of the StockItems table to StockItem objects and back, using the ADO.NET interfaces
 * returned by DataConnection. Each public method opens its own connection inside a using block,
 * builds a SQL string from the column-name fields, binds values with AddParameter and runs it.
 * Read methods pass every row through ToObject, then through LoadObjects or LoadObject, before
 * returning. Insert and Update bind one parameter per column; the product image is converted to
 * bytes on the way in and back to an image in ToObject on the way out. The filtering overloads
 * take column names from the Constants.StockItemFields enum and pass operators through
 * CheckOperator. The class keeps no state between calls other than the static column-name strings.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using DotNetHelpers;
using DotNetHelpers.UltimateImageResizer;
using System.Drawing;
namespace NorlaVio.DataAccessLayer
{
  /// <summary>
  /// All members are static, so callers use the class directly without creating an instance. Each
  /// method obtains a fresh connection and disposes it before returning, so a connection is never
  /// held across two calls.
  /// </summary>
  public class StockItems:DataAccessObject
  {
    /// <summary>
    /// Table name placed at the start of every statement in this class; changing it here redirects
    /// all reads, writes and deletes.
    /// </summary>
    private static string _tableName = "StockItems";
    /// <summary>
    /// Key column used in the WHERE clause of SelectById, Update and Delete. It is left out of the
    /// INSERT column list because the database generates the value, which Insert then reads back
    /// through SCOPE_IDENTITY.
    /// </summary>
    private static string _ID = "ID";
    private static string _ItemNum = "ItemNum";
    private static string _ParentID = "ParentID";
    private static string _Description = "Description";
    private static string _StockLocation = "StockLocation";
    private static string _IsActive = "IsActive";
    private static string _IncomeAccount = "IncomeAccount";
    private static string _AssetAccount = "AssetAccount";
    private static string _COGSAccount = "COGSAccount";
    private static string _UOM = "UOM";
    private static string _SupplierID = "SupplierID";
    private static string _SupplierItemCode = "SupplierItemCode";
    private static string _StockCode = "StockCode";
    private static string _PrintDesc = "PrintDesc";
    private static string _Brand = "Brand";
    private static string _Model = "Model";
    private static string _Size = "Size";
    private static string _TrackStock = "TrackStock";
    private static string _Tax = "Tax";
    private static string _Extras = "Extras";
    private static string _BarCode = "BarCode";
    private static string _DeptID = "DeptID";
    private static string _GroupID = "GroupID";
    private static string _AreaID = "AreaID";
    private static string _CategoryID = "CategoryID";
    private static string _TypeID = "TypeID";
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
    private static string _OnHandQty = "OnHandQty";
    private static string _OnOrderQty = "OnOrderQty";
    private static string _ReservedQty = "ReservedQty";
    private static string _ReOrderQty = "ReOrderQty";
    private static string _ReOrderLevel = "ReOrderLevel";
    private static string _LeadTime = "LeadTime";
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
    /// The only column bound with an explicit DbType.Binary. It is converted through
    /// imageToByteArray when written and through byteArrayToImage when read.
    /// </summary>
    private static string _ProductImage = "ProductImage";
    private static string _SellUnit = "SellUnit";
    private static string _BuyUnit = "BuyUnit";
    private static string _SellBuyUnits = "SellBuyUnits";
    private static string _LocationRow = "LocationRow";
    private static string _LocationBin = "LocationBin";
    private static string _LocationBay = "LocationBay";
    private static string _AutoAdjustPrice = "AutoAdjustPrice";
    private static string _AdjustPercentage = "AdjustPercentage";
    private static string _SoldByWeight = "SoldByWeight";
    private static string _FullDesc = "FullDesc";
    private static string _CountDown = "CountDown";
    private static string _CountDownNum = "CountDownNum";
    private static string _DisplayOnWeb = "DisplayOnWeb";
    private static string _WebID = "WebID";
    private static string _UpdateToWeb = "UpdateToWeb";
    private static string _LinkedProductID = "LinkedProductID";
    private static string _LinkQty = "LinkQty";
    private static string _AdjustPrice = "AdjustPrice";
    private static string _ItemType = "ItemType";
    private static string _AlternativeItem = "AlternativeItem";
    private static string _UseByDate = "UseByDate";

    /// <summary>
    /// Returns every row of the table as a list, in whatever order the database yields them; an
    /// empty table gives an empty list rather than null.
    /// </summary>
    public static List<StockItem> SelectAll()
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // SELECT * must return every column that ToObject looks up by name. If any of those
        // columns is absent from the table, the read fails at that column.
        string sqlQuery = "SELECT * FROM " + _tableName;
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        connection.Open();
        // The reader is consumed on the open connection; disposing the connection at the end of
        // the using block ends the read.
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      // The rows are copied through LoadObjects, which builds a new list holding the same
      // StockItem instances in the same order.
      return LoadObjects(stockitems);
    }

    /// <summary>
    /// Looks up one item by its key. Returns null when no row matches, so callers must check the
    /// result before using it.
    /// </summary>
    public static StockItem SelectById(int id)
    {
      StockItem stockitem = new StockItem();
      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlQuery = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        // Binds the id to the @ID placeholder in the WHERE clause built above.
        AddParameter(command, "ID", id);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        // If more than one row came back, each pass overwrites stockitem, so the last row read is
        // the one returned.
        while (reader.Read())
        {
          stockitem = ToObject(reader);
        }
      }
      // The freshly constructed StockItem is kept when no row was read. Only an ID greater than
      // zero counts as found, so a stored row whose ID is zero or negative also yields null.
      if (stockitem.ID > 0)
        return LoadObject(stockitem);
      return null;
    }

    /// <summary>
    /// Equality filter: returns all rows where the chosen column equals value, or an empty list
    /// when none match.
    /// </summary>
    public static List<StockItem> SelectBy(Constants.StockItemFields fieldName, object value)
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // The column name comes from the enum member's name through ToString, so each
        // StockItemFields member name must match a real column. For example, a member named Brand
        // gives "SELECT * FROM StockItems WHERE Brand = @value".
        string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        // The value is bound as a parameter rather than written into the SQL text, so its type
        // reaches the database through AddParameter.
        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      return LoadObjects(stockitems);
    }

    /// <summary>
    /// Same as the equality filter, except the comparison operator is chosen by the caller.
    /// </summary>
    public static List<StockItem> SelectBy(Constants.StockItemFields fieldName, string operatorType, object value)
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // The text returned by CheckOperator(operatorType) is placed between the column name and
        // @value. With a field A and the operator text it returns for ">", the query reads "WHERE
        // A <that text> @value".
        string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      return LoadObjects(stockitems);
    }

    /// <summary>
    /// Two conditions that must both hold: they are always joined with AND, and each gets its own
    /// operator and its own parameter.
    /// </summary>
    public static List<StockItem> SelectBy(Constants.StockItemFields fieldName1, string operatorType1, object value1, Constants.StockItemFields fieldName2, string operatorType2, object value2)
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // The parameter names @value1 and @value2 are fixed here and must match the two
        // AddParameter calls below.
        string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        AddParameter(command, "@value1", value1);
        AddParameter(command, "@value2", value2);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      return LoadObjects(stockitems);
    }

    /// <summary>
    /// Like the two-condition overload, but the caller supplies joinOperand, which is inserted
    /// as-is between the two conditions. Passing "OR" returns rows that match either condition.
    /// </summary>
    public static List<StockItem> SelectBy(Constants.StockItemFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.StockItemFields fieldName2, string operatorType2, object value2)
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // Example: field A, ">", 5, "OR", field B, "<", 2 produce "WHERE A <op1> @value1  OR B
        // <op2> @value2", with @value1 bound to 5 and @value2 bound to 2. The extra spaces around
        // joinOperand do not affect the SQL.
        string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        AddParameter(command, "@value1", value1);
        AddParameter(command, "@value2", value2);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      return LoadObjects(stockitems);
    }

    /// <summary>
    /// Three conditions joined by two caller-supplied operands, with no parentheses added. SQL
    /// gives AND higher precedence than OR, so joins of "OR" then "AND" evaluate as A OR (B AND C),
    /// not (A OR B) AND C.
    /// </summary>
    public static List<StockItem> SelectBy(Constants.StockItemFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.StockItemFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.StockItemFields fieldName3, string operatorType3, object value3)
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // Each condition gets its own placeholder, @value1 to @value3, in the same order as the
        // three AddParameter calls below.
        string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        AddParameter(command, "@value1", value1);
        AddParameter(command, "@value2", value2);
        AddParameter(command, "@value3", value3);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      return LoadObjects(stockitems);
    }

    /// <summary>
    /// Equality filter with results ordered by sortField. No direction is given, so the database's
    /// default ascending order applies.
    /// </summary>
    public static List<StockItem> SelectBy(Constants.StockItemFields fieldName, object value, Constants.StockItemFields sortField)
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // Both the filter column and the sort column come from enum member names, so both must
        // name real columns.
        string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      return LoadObjects(stockitems);
    }

    /// <summary>
    /// Operator filter plus ORDER BY sortField in the default ascending direction; otherwise it
    /// behaves the same as the three-argument overload.
    /// </summary>
    public static List<StockItem> SelectBy(Constants.StockItemFields fieldName, string operatorType, object value, Constants.StockItemFields sortField)
    {
      List<StockItem> stockitems = new List<StockItem>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          stockitems.Add(ToObject(reader));
        }
      }
      return LoadObjects(stockitems);
    }



    /// <summary>
    /// Inserts the item as a new row and writes the database-generated key back into stockitem.ID.
    /// Returns true when at least one row was inserted.
    /// </summary>
    public static bool Insert(ref StockItem stockitem)
    {
      int records = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // One batch runs the INSERT and then SET @ID = SCOPE_IDENTITY(), which captures the
        // identity value generated by this insert in the current scope. The VALUES placeholders
        // must stay in the same order as the column list, because the two lists are paired by
        // position.
        string sqlQuery = "INSERT INTO " + _tableName +
                          " (" + _ItemNum + ", " + _ParentID + ", " + _Description + ", " + _StockLocation + ", " + _IsActive + ", " + _IncomeAccount + ", " + _AssetAccount + ", " + _COGSAccount + ", " + _UOM + ", " + _SupplierID + ", " + _SupplierItemCode + ", " + _StockCode + ", " + _PrintDesc + ", " + _Brand + ", " + _Model + ", " + _Size + ", " + _TrackStock + ", " + _Tax + ", " + _Extras + ", " + _BarCode + ", " + _DeptID + ", " + _GroupID + ", " + _AreaID + ", " + _CategoryID + ", " + _TypeID + ", " + _RRPPrice + ", " + _SellPrice + ", " + _Price4 + ", " + _Price5 + ", " + _Price6 + ", " + _DiscountPrice + ", " + _SpecialPrice + ", " + _WebPrice + ", " + _OnSpecial + ", " + _AverageSellprice + ", " + _OnHandQty + ", " + _OnOrderQty + ", " + _ReservedQty + ", " + _ReOrderQty + ", " + _ReOrderLevel + ", " + _LeadTime + ", " + _AutoReOrder + ", " + _ProductCost + ", " + _LastCost + ", " + _AverageCost + ", " + _TotalPurchased + ", " + _LastPurchased + ", " + _LastSold + ", " + _TotalSold + ", " + _Comments + ", " + _ProductImage + ", " + _SellUnit + ", " + _BuyUnit + ", " + _SellBuyUnits + ", " + _LocationRow + ", " + _LocationBin + ", " + _LocationBay + ", " + _AutoAdjustPrice + ", " + _AdjustPercentage + ", " + _SoldByWeight + ", " + _FullDesc + ", " + _CountDown + ", " + _CountDownNum + ", " + _DisplayOnWeb + ", " + _WebID + ", " + _UpdateToWeb + ", " + _LinkedProductID + ", " + _LinkQty + ", " + _AdjustPrice + ", " + _ItemType + ", " + _AlternativeItem + ", " + _UseByDate + ") VALUES (@ItemNum, @ParentID, @Description, @StockLocation, @IsActive, @IncomeAccount, @AssetAccount, @COGSAccount, @UOM, @SupplierID, @SupplierItemCode, @StockCode, @PrintDesc, @Brand, @Model, @Size, @TrackStock, @Tax, @Extras, @BarCode, @DeptID, @GroupID, @AreaID, @CategoryID, @TypeID, @RRPPrice, @SellPrice, @Price4, @Price5, @Price6, @DiscountPrice, @SpecialPrice, @WebPrice, @OnSpecial, @AverageSellprice, @OnHandQty, @OnOrderQty, @ReservedQty, @ReOrderQty, @ReOrderLevel, @LeadTime, @AutoReOrder, @ProductCost, @LastCost, @AverageCost, @TotalPurchased, @LastPurchased, @LastSold, @TotalSold, @Comments, @ProductImage, @SellUnit, @BuyUnit, @SellBuyUnits, @LocationRow, @LocationBin, @LocationBay, @AutoAdjustPrice, @AdjustPercentage, @SoldByWeight, @FullDesc, @CountDown, @CountDownNum, @DisplayOnWeb, @WebID, @UpdateToWeb, @LinkedProductID, @LinkQty, @AdjustPrice, @ItemType, @AlternativeItem, @UseByDate) SET @ID = SCOPE_IDENTITY();";
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        // Parameter names are given here without the @ prefix used in the SQL; each one must still
        // match the placeholder of the same name in the VALUES list.
        AddParameter(command, "ItemNum", stockitem.ItemNum);
        AddParameter(command, "ParentID", stockitem.ParentID);
        AddParameter(command, "Description", stockitem.Description);
        AddParameter(command, "StockLocation", stockitem.StockLocation);
        AddParameter(command, "IsActive", stockitem.IsActive);
        AddParameter(command, "IncomeAccount", stockitem.IncomeAccount);
        AddParameter(command, "AssetAccount", stockitem.AssetAccount);
        AddParameter(command, "COGSAccount", stockitem.COGSAccount);
        AddParameter(command, "UOM", stockitem.UOM);
        AddParameter(command, "SupplierID", stockitem.SupplierID);
        AddParameter(command, "SupplierItemCode", stockitem.SupplierItemCode);
        AddParameter(command, "StockCode", stockitem.StockCode);
        AddParameter(command, "PrintDesc", stockitem.PrintDesc);
        AddParameter(command, "Brand", stockitem.Brand);
        AddParameter(command, "Model", stockitem.Model);
        AddParameter(command, "Size", stockitem.Size);
        AddParameter(command, "TrackStock", stockitem.TrackStock);
        AddParameter(command, "Tax", stockitem.Tax);
        AddParameter(command, "Extras", stockitem.Extras);
        AddParameter(command, "BarCode", stockitem.BarCode);
        AddParameter(command, "DeptID", stockitem.DeptID);
        AddParameter(command, "GroupID", stockitem.GroupID);
        AddParameter(command, "AreaID", stockitem.AreaID);
        AddParameter(command, "CategoryID", stockitem.CategoryID);
        AddParameter(command, "TypeID", stockitem.TypeID);
        AddParameter(command, "RRPPrice", stockitem.RRPPrice);
        AddParameter(command, "SellPrice", stockitem.SellPrice);
        AddParameter(command, "Price4", stockitem.Price4);
        AddParameter(command, "Price5", stockitem.Price5);
        AddParameter(command, "Price6", stockitem.Price6);
        AddParameter(command, "DiscountPrice", stockitem.DiscountPrice);
        AddParameter(command, "SpecialPrice", stockitem.SpecialPrice);
        AddParameter(command, "WebPrice", stockitem.WebPrice);
        AddParameter(command, "OnSpecial", stockitem.OnSpecial);
        AddParameter(command, "AverageSellprice", stockitem.AverageSellprice);
        AddParameter(command, "OnHandQty", stockitem.OnHandQty);
        AddParameter(command, "OnOrderQty", stockitem.OnOrderQty);
        AddParameter(command, "ReservedQty", stockitem.ReservedQty);
        AddParameter(command, "ReOrderQty", stockitem.ReOrderQty);
        AddParameter(command, "ReOrderLevel", stockitem.ReOrderLevel);
        AddParameter(command, "AutoReOrder", stockitem.AutoReOrder);
        AddParameter(command, "LeadTime", stockitem.LeadTime);
        AddParameter(command, "ProductCost", stockitem.ProductCost);
        AddParameter(command, "LastCost", stockitem.LastCost);
        AddParameter(command, "AverageCost", stockitem.AverageCost);
        AddParameter(command, "TotalPurchased", stockitem.TotalPurchased);
        AddParameter(command, "LastPurchased", stockitem.LastPurchased);
        AddParameter(command, "LastSold", stockitem.LastSold);
        AddParameter(command, "TotalSold", stockitem.TotalSold);
        AddParameter(command, "Comments", stockitem.Comments);
        // The image is converted to bytes before binding, and the type is set to Binary explicitly
        // rather than left to be inferred from the value.
        AddParameter(command, "ProductImage", imageToByteArray(stockitem.ProductImage), DbType.Binary);
        AddParameter(command, "SellUnit", stockitem.SellUnit);
        AddParameter(command, "BuyUnit", stockitem.BuyUnit);
        AddParameter(command, "SellBuyUnits", stockitem.SellBuyUnits);
        AddParameter(command, "LocationRow", stockitem.LocationRow);
        AddParameter(command, "LocationBin", stockitem.LocationBin);
        AddParameter(command, "LocationBay", stockitem.LocationBay);
        AddParameter(command, "AutoAdjustPrice", stockitem.AutoAdjustPrice);
        AddParameter(command, "AdjustPercentage", stockitem.AdjustPercentage);
        AddParameter(command, "SoldByWeight", stockitem.SoldByWeight);
        AddParameter(command, "FullDesc", stockitem.FullDesc);
        AddParameter(command, "CountDown", stockitem.CountDown);
        AddParameter(command, "CountDownNum", stockitem.CountDownNum);
        AddParameter(command, "DisplayOnWeb", stockitem.DisplayOnWeb);
        AddParameter(command, "WebID", stockitem.WebID);
        AddParameter(command, "UpdateToWeb", stockitem.UpdateToWeb);
        AddParameter(command, "LinkedProductID", stockitem.LinkedProductID);
        AddParameter(command, "LinkQty", stockitem.LinkQty);
        AddParameter(command, "AdjustPrice", stockitem.AdjustPrice);
        AddParameter(command, "ItemType", stockitem.ItemType);
        AddParameter(command, "AlternativeItem", stockitem.AlternativeItem);
        AddParameter(command, "UseByDate", stockitem.UseByDate);
        // Output parameter that receives the SCOPE_IDENTITY value set at the end of the batch. No
        // input value is given.
        AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
        // A reference to the output parameter is taken before execution so its Value can be read
        // once ExecuteNonQuery returns.
        IDataParameter idParam = (IDataParameter)command.Parameters["ID"];

        connection.Open();
        // ExecuteNonQuery reports the rows affected by the INSERT; the SET of a variable adds
        // nothing to that count, so a single successful insert gives 1.
        records = command.ExecuteNonQuery();
        // Copies the generated key into the caller's object. The cast requires the output
        // parameter to hold an int after execution.
        stockitem.ID = (int)idParam.Value;
      }
      // Any positive row count counts as success; zero gives false.
      return records > 0 ? true : false;
    }

    /// <summary>
    /// Overwrites every column of the row whose ID equals stockitem.ID, including ProductImage,
    /// with the object's current values. Any property left unset on the object replaces the stored
    /// value, so callers should start from an item read through one of the Select methods.
    /// </summary>
    public static bool Update(StockItem stockitem)
    {
      int records = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // The WHERE clause matches on ID only; every other listed column is rewritten, even when
        // its value has not changed.
        string sqlQuery = "UPDATE " + _tableName +
                          " SET " + _ItemNum + "=@ItemNum, " + _ParentID + "=@ParentID, " + _Description + "=@Description, " + _StockLocation + "=@StockLocation, " + _IsActive + "=@IsActive, " + _IncomeAccount + "=@IncomeAccount, " + _AssetAccount + "=@AssetAccount, " + _COGSAccount + "=@COGSAccount, " + _UOM + "=@UOM, " + _SupplierID + "=@SupplierID, " + _SupplierItemCode + "=@SupplierItemCode, " + _StockCode + "=@StockCode, " + _PrintDesc + "=@PrintDesc, " + _Brand + "=@Brand, " + _Model + "=@Model, " + _Size + "=@Size, " + _TrackStock + "=@TrackStock, " + _Tax + "=@Tax, " + _Extras + "=@Extras, " + _BarCode + "=@BarCode, " + _DeptID + "=@DeptID, " + _GroupID + "=@GroupID, " + _AreaID + "=@AreaID, " + _CategoryID + "=@CategoryID, " + _TypeID + "=@TypeID, " + _RRPPrice + "=@RRPPrice, " + _SellPrice + "=@SellPrice, " + _Price4 + "=@Price4, " + _Price5 + "=@Price5, " + _Price6 + "=@Price6, " + _DiscountPrice + "=@DiscountPrice, " + _SpecialPrice + "=@SpecialPrice, " + _WebPrice + "=@WebPrice, " + _OnSpecial + "=@OnSpecial, " + _AverageSellprice + "=@AverageSellprice, " + _OnHandQty + "=@OnHandQty, " + _OnOrderQty + "=@OnOrderQty, " + _ReOrderQty + "=@ReOrderQty, " + _ReservedQty + "=@ReservedQty, " + _ReOrderLevel + "=@ReOrderLevel, " + _LeadTime + "=@LeadTime, " + _AutoReOrder + "=@AutoReOrder, " + _ProductCost + "=@ProductCost, " + _LastCost + "=@LastCost, " + _AverageCost + "=@AverageCost, " + _TotalPurchased + "=@TotalPurchased, " + _LastPurchased + "=@LastPurchased, " + _LastSold + "=@LastSold, " + _TotalSold + "=@TotalSold, " + _Comments + "=@Comments, " + _ProductImage + "=@ProductImage, " + _SellUnit + "=@SellUnit, " + _BuyUnit + "=@BuyUnit, " + _SellBuyUnits + "=@SellBuyUnits, " + _LocationRow + "=@LocationRow, " + _LocationBin + "=@LocationBin, " + _LocationBay + "=@LocationBay, " + _AutoAdjustPrice + "=@AutoAdjustPrice, " + _AdjustPercentage + "=@AdjustPercentage, " + _SoldByWeight + "=@SoldByWeight, " + _FullDesc + "=@FullDesc, " + _CountDown + "=@CountDown, " + _CountDownNum + "=@CountDownNum, " + _DisplayOnWeb + "=@DisplayOnWeb, " + _WebID + "=@WebID, " + _UpdateToWeb + "=@UpdateToWeb, " + _LinkedProductID + "=@LinkedProductID, " + _LinkQty + "=@LinkQty, " + _AdjustPrice + "=@AdjustPrice, " + _ItemType + "=@ItemType, " + _AlternativeItem + "=@AlternativeItem, " + _UseByDate + "=@UseByDate WHERE " + _ID + "=@ID";
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        // The ID is bound only as the key in the WHERE clause; it is not among the SET columns, so
        // an existing row's ID never changes.
        AddParameter(command, "ID", stockitem.ID);
        AddParameter(command, "ItemNum", stockitem.ItemNum);
        AddParameter(command, "ParentID", stockitem.ParentID);
        AddParameter(command, "Description", stockitem.Description);
        AddParameter(command, "StockLocation", stockitem.StockLocation);
        AddParameter(command, "IsActive", stockitem.IsActive);
        AddParameter(command, "IncomeAccount", stockitem.IncomeAccount);
        AddParameter(command, "AssetAccount", stockitem.AssetAccount);
        AddParameter(command, "COGSAccount", stockitem.COGSAccount);
        AddParameter(command, "UOM", stockitem.UOM);
        AddParameter(command, "SupplierID", stockitem.SupplierID);
        AddParameter(command, "SupplierItemCode", stockitem.SupplierItemCode);
        AddParameter(command, "StockCode", stockitem.StockCode);
        AddParameter(command, "PrintDesc", stockitem.PrintDesc);
        AddParameter(command, "Brand", stockitem.Brand);
        AddParameter(command, "Model", stockitem.Model);
        AddParameter(command, "Size", stockitem.Size);
        AddParameter(command, "TrackStock", stockitem.TrackStock);
        AddParameter(command, "Tax", stockitem.Tax);
        AddParameter(command, "Extras", stockitem.Extras);
        AddParameter(command, "BarCode", stockitem.BarCode);
        AddParameter(command, "DeptID", stockitem.DeptID);
        AddParameter(command, "GroupID", stockitem.GroupID);
        AddParameter(command, "AreaID", stockitem.AreaID);
        AddParameter(command, "CategoryID", stockitem.CategoryID);
        AddParameter(command, "TypeID", stockitem.TypeID);
        AddParameter(command, "RRPPrice", stockitem.RRPPrice);
        AddParameter(command, "SellPrice", stockitem.SellPrice);
        AddParameter(command, "Price4", stockitem.Price4);
        AddParameter(command, "Price5", stockitem.Price5);
        AddParameter(command, "Price6", stockitem.Price6);
        AddParameter(command, "DiscountPrice", stockitem.DiscountPrice);
        AddParameter(command, "SpecialPrice", stockitem.SpecialPrice);
        AddParameter(command, "WebPrice", stockitem.WebPrice);
        AddParameter(command, "OnSpecial", stockitem.OnSpecial);
        AddParameter(command, "AverageSellprice", stockitem.AverageSellprice);
        AddParameter(command, "OnHandQty", stockitem.OnHandQty);
        AddParameter(command, "OnOrderQty", stockitem.OnOrderQty);
        AddParameter(command, "ReservedQty", stockitem.ReservedQty);
        AddParameter(command, "ReOrderQty", stockitem.ReOrderQty);
        AddParameter(command, "ReOrderLevel", stockitem.ReOrderLevel);
        AddParameter(command, "LeadTime", stockitem.LeadTime);
        AddParameter(command, "AutoReOrder", stockitem.AutoReOrder);
        AddParameter(command, "ProductCost", stockitem.ProductCost);
        AddParameter(command, "LastCost", stockitem.LastCost);
        AddParameter(command, "AverageCost", stockitem.AverageCost);
        AddParameter(command, "TotalPurchased", stockitem.TotalPurchased);
        AddParameter(command, "LastPurchased", stockitem.LastPurchased);
        AddParameter(command, "LastSold", stockitem.LastSold);
        AddParameter(command, "TotalSold", stockitem.TotalSold);
        AddParameter(command, "Comments", stockitem.Comments);
        // Converted and typed the same way as in Insert, so what Update writes can be read back by
        // ToObject.
        AddParameter(command, "ProductImage", imageToByteArray(stockitem.ProductImage), DbType.Binary);
        AddParameter(command, "SellUnit", stockitem.SellUnit);
        AddParameter(command, "BuyUnit", stockitem.BuyUnit);
        AddParameter(command, "SellBuyUnits", stockitem.SellBuyUnits);
        AddParameter(command, "LocationRow", stockitem.LocationRow);
        AddParameter(command, "LocationBin", stockitem.LocationBin);
        AddParameter(command, "LocationBay", stockitem.LocationBay);
        AddParameter(command, "AutoAdjustPrice", stockitem.AutoAdjustPrice);
        AddParameter(command, "AdjustPercentage", stockitem.AdjustPercentage);
        AddParameter(command, "SoldByWeight", stockitem.SoldByWeight);
        AddParameter(command, "FullDesc", stockitem.FullDesc);
        AddParameter(command, "CountDown", stockitem.CountDown);
        AddParameter(command, "CountDownNum", stockitem.CountDownNum);
        AddParameter(command, "DisplayOnWeb", stockitem.DisplayOnWeb);
        AddParameter(command, "WebID", stockitem.WebID);
        AddParameter(command, "UpdateToWeb", stockitem.UpdateToWeb);
        AddParameter(command, "LinkedProductID", stockitem.LinkedProductID);
        AddParameter(command, "LinkQty", stockitem.LinkQty);
        AddParameter(command, "AdjustPrice", stockitem.AdjustPrice);
        AddParameter(command, "ItemType", stockitem.ItemType);
        AddParameter(command, "AlternativeItem", stockitem.AlternativeItem);
        AddParameter(command, "UseByDate", stockitem.UseByDate);

        connection.Open();
        // Returns 0 when no row has this ID, which makes the method return false instead of
        // throwing.
        records = command.ExecuteNonQuery();
      }
      return records > 0 ? true : false;
    }

    /// <summary>
    /// Deletes the row matching stockitem.ID; every other property of the object is ignored.
    /// Returns false when no row has that ID.
    /// </summary>
    public static bool Delete(StockItem stockitem)
    {
      int records = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlQuery = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        // Only the key is bound, so an object whose ID was never set by Insert or a Select carries
        // the StockItem default ID into the WHERE clause.
        AddParameter(command, "ID", stockitem.ID);

        connection.Open();
        records = command.ExecuteNonQuery();
      }
      return records > 0 ? true : false;
    }

    /// <summary>
    /// Removes every row in the table with no filter. Returns true when at least one row was
    /// deleted.
    /// </summary>
    public static bool DeleteAll()
    {
      int records = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlQuery = "DELETE FROM " + _tableName;
        IDbCommand command = DataConnection.Command(connection, sqlQuery);

        connection.Open();
        records = command.ExecuteNonQuery();
      }
      // An already-empty table deletes zero rows, so the result is false even though the table
      // ends up empty.
      return records > 0 ? true : false;
    }

    /// <summary>
    /// Builds one StockItem from the reader's current row, so it must be called only after Read has
    /// returned true. Columns are read by name, so their position in the result does not matter.
    /// </summary>
    private static StockItem ToObject(IDataReader reader)
    {
      StockItem stockitem = new StockItem();
      // ID is parsed with no DBNull check, so the column must hold a value in every row; a null
      // here would fail to parse.
      stockitem.ID = int.Parse(reader[_ID].ToString());
      // For each nullable column, a DBNull leaves the property at whatever value the StockItem
      // constructor gave it. Every other value is converted to a string and parsed back to the
      // property's type.
      if (reader[_ItemNum] != DBNull.Value)
        stockitem.ItemNum = int.Parse(reader[_ItemNum].ToString());
      if (reader[_ParentID] != DBNull.Value)
        stockitem.ParentID = int.Parse(reader[_ParentID].ToString());
      if (reader[_Description] != DBNull.Value)
        stockitem.Description = reader[_Description].ToString();
      if (reader[_StockLocation] != DBNull.Value)
        stockitem.StockLocation = int.Parse(reader[_StockLocation].ToString());
      // bool.Parse accepts "True" and "False" in any letter case, which is what a boolean column
      // value's ToString produces.
      if (reader[_IsActive] != DBNull.Value)
        stockitem.IsActive = bool.Parse(reader[_IsActive].ToString());
      if (reader[_IncomeAccount] != DBNull.Value)
        stockitem.IncomeAccount = int.Parse(reader[_IncomeAccount].ToString());
      if (reader[_AssetAccount] != DBNull.Value)
        stockitem.AssetAccount = int.Parse(reader[_AssetAccount].ToString());
      if (reader[_COGSAccount] != DBNull.Value)
        stockitem.COGSAccount = int.Parse(reader[_COGSAccount].ToString());
      // UOM is read as a decimal, unlike most of the ID-style columns around it, which are parsed
      // as int.
      if (reader[_UOM] != DBNull.Value)
        stockitem.UOM = decimal.Parse(reader[_UOM].ToString());
      if (reader[_SupplierID] != DBNull.Value)
        stockitem.SupplierID = int.Parse(reader[_SupplierID].ToString());
      if (reader[_SupplierItemCode] != DBNull.Value)
        stockitem.SupplierItemCode = reader[_SupplierItemCode].ToString();
      if (reader[_StockCode] != DBNull.Value)
        stockitem.StockCode = reader[_StockCode].ToString();
      if (reader[_PrintDesc] != DBNull.Value)
        stockitem.PrintDesc = reader[_PrintDesc].ToString();
      if (reader[_Brand] != DBNull.Value)
        stockitem.Brand = reader[_Brand].ToString();
      if (reader[_Model] != DBNull.Value)
        stockitem.Model = reader[_Model].ToString();
      if (reader[_Size] != DBNull.Value)
        stockitem.Size = reader[_Size].ToString();
      if (reader[_TrackStock] != DBNull.Value)
        stockitem.TrackStock = bool.Parse(reader[_TrackStock].ToString());
      if (reader[_Tax] != DBNull.Value)
        stockitem.Tax = bool.Parse(reader[_Tax].ToString());
      if (reader[_Extras] != DBNull.Value)
        stockitem.Extras = bool.Parse(reader[_Extras].ToString());
      if (reader[_BarCode] != DBNull.Value)
        stockitem.BarCode = reader[_BarCode].ToString();
      if (reader[_DeptID] != DBNull.Value)
        stockitem.DeptID = int.Parse(reader[_DeptID].ToString());
      if (reader[_GroupID] != DBNull.Value)
        stockitem.GroupID = int.Parse(reader[_GroupID].ToString());
      if (reader[_AreaID] != DBNull.Value)
        stockitem.AreaID = int.Parse(reader[_AreaID].ToString());
      if (reader[_CategoryID] != DBNull.Value)
        stockitem.CategoryID = int.Parse(reader[_CategoryID].ToString());
      if (reader[_TypeID] != DBNull.Value)
        stockitem.TypeID = int.Parse(reader[_TypeID].ToString());
      // decimal.ToString and decimal.Parse both use the current thread culture, so the round trip
      // through a string keeps the value when both calls run under the same culture.
      if (reader[_RRPPrice] != DBNull.Value)
        stockitem.RRPPrice = decimal.Parse(reader[_RRPPrice].ToString());
      if (reader[_SellPrice] != DBNull.Value)
        stockitem.SellPrice = decimal.Parse(reader[_SellPrice].ToString());
      if (reader[_Price4] != DBNull.Value)
        stockitem.Price4 = decimal.Parse(reader[_Price4].ToString());
      if (reader[_Price5] != DBNull.Value)
        stockitem.Price5 = decimal.Parse(reader[_Price5].ToString());
      if (reader[_Price6] != DBNull.Value)
        stockitem.Price6 = decimal.Parse(reader[_Price6].ToString());
      if (reader[_DiscountPrice] != DBNull.Value)
        stockitem.DiscountPrice = decimal.Parse(reader[_DiscountPrice].ToString());
      if (reader[_SpecialPrice] != DBNull.Value)
        stockitem.SpecialPrice = decimal.Parse(reader[_SpecialPrice].ToString());
      if (reader[_WebPrice] != DBNull.Value)
        stockitem.WebPrice = decimal.Parse(reader[_WebPrice].ToString());
      if (reader[_OnSpecial] != DBNull.Value)
        stockitem.OnSpecial = bool.Parse(reader[_OnSpecial].ToString());
      if (reader[_AverageSellprice] != DBNull.Value)
        stockitem.AverageSellprice = decimal.Parse(reader[_AverageSellprice].ToString());
      if (reader[_OnHandQty] != DBNull.Value)
        stockitem.OnHandQty = decimal.Parse(reader[_OnHandQty].ToString());
      if (reader[_OnOrderQty] != DBNull.Value)
        stockitem.OnOrderQty = decimal.Parse(reader[_OnOrderQty].ToString());
      // ReOrderQty and ReservedQty are decimals, while ReOrderLevel just below is parsed as an
      // int, so a fractional value stored there would fail to parse.
      if (reader[_ReOrderQty] != DBNull.Value)
        stockitem.ReOrderQty = decimal.Parse(reader[_ReOrderQty].ToString());
      if (reader[_ReservedQty] != DBNull.Value)
        stockitem.ReservedQty = decimal.Parse(reader[_ReservedQty].ToString());
      if (reader[_ReOrderLevel] != DBNull.Value)
        stockitem.ReOrderLevel = int.Parse(reader[_ReOrderLevel].ToString());
      if (reader[_LeadTime] != DBNull.Value)
        stockitem.LeadTime = int.Parse(reader[_LeadTime].ToString());
      if (reader[_AutoReOrder] != DBNull.Value)
        stockitem.AutoReOrder = bool.Parse(reader[_AutoReOrder].ToString());
      if (reader[_ProductCost] != DBNull.Value)
        stockitem.ProductCost = decimal.Parse(reader[_ProductCost].ToString());
      if (reader[_LastCost] != DBNull.Value)
        stockitem.LastCost = decimal.Parse(reader[_LastCost].ToString());
      if (reader[_AverageCost] != DBNull.Value)
        stockitem.AverageCost = decimal.Parse(reader[_AverageCost].ToString());
      if (reader[_TotalPurchased] != DBNull.Value)
        stockitem.TotalPurchased = decimal.Parse(reader[_TotalPurchased].ToString());
      // Dates also round-trip through a string under the current culture, so the value
      // DateTime.Parse reads back is the value the column held.
      if (reader[_LastPurchased] != DBNull.Value)
        stockitem.LastPurchased = DateTime.Parse(reader[_LastPurchased].ToString());
      if (reader[_LastSold] != DBNull.Value)
        stockitem.LastSold = DateTime.Parse(reader[_LastSold].ToString());
      if (reader[_TotalSold] != DBNull.Value)
        stockitem.TotalSold = decimal.Parse(reader[_TotalSold].ToString());
      if (reader[_Comments] != DBNull.Value)
        stockitem.Comments = reader[_Comments].ToString();
      if (reader[_SellUnit] != DBNull.Value)
        stockitem.SellUnit = int.Parse(reader[_SellUnit].ToString());
      if (reader[_BuyUnit] != DBNull.Value)
        stockitem.BuyUnit = int.Parse(reader[_BuyUnit].ToString());
      if (reader[_SellBuyUnits] != DBNull.Value)
        stockitem.SellBuyUnits = decimal.Parse(reader[_SellBuyUnits].ToString());
      if (reader[_LocationRow] != DBNull.Value)
        stockitem.LocationRow = int.Parse(reader[_LocationRow].ToString());
      if (reader[_LocationBin] != DBNull.Value)
        stockitem.LocationBin = int.Parse(reader[_LocationBin].ToString());
      // LocationBay is kept as text, while LocationRow and LocationBin above are parsed as int.
      if (reader[_LocationBay] != DBNull.Value)
        stockitem.LocationBay = reader[_LocationBay].ToString();
      if (reader[_AutoAdjustPrice] != DBNull.Value)
        stockitem.AutoAdjustPrice = bool.Parse(reader[_AutoAdjustPrice].ToString());
      if (reader[_AdjustPercentage] != DBNull.Value)
        stockitem.AdjustPercentage = decimal.Parse(reader[_AdjustPercentage].ToString());
      if (reader[_SoldByWeight] != DBNull.Value)
        stockitem.SoldByWeight = bool.Parse(reader[_SoldByWeight].ToString());
      if (reader[_FullDesc] != DBNull.Value)
        stockitem.FullDesc = reader[_FullDesc].ToString();
      if (reader[_CountDown] != DBNull.Value)
        stockitem.CountDown = bool.Parse(reader[_CountDown].ToString());
      if (reader[_CountDownNum] != DBNull.Value)
        stockitem.CountDownNum = int.Parse(reader[_CountDownNum].ToString());
      if (reader[_DisplayOnWeb] != DBNull.Value)
        stockitem.DisplayOnWeb = bool.Parse(reader[_DisplayOnWeb].ToString());
      if (reader[_WebID] != DBNull.Value)
        stockitem.WebID = int.Parse(reader[_WebID].ToString());
      if (reader[_UpdateToWeb] != DBNull.Value)
        stockitem.UpdateToWeb = bool.Parse(reader[_UpdateToWeb].ToString());
      if (reader[_LinkedProductID] != DBNull.Value)
        stockitem.LinkedProductID = int.Parse(reader[_LinkedProductID].ToString());
      if (reader[_LinkQty] != DBNull.Value)
        stockitem.LinkQty = decimal.Parse(reader[_LinkQty].ToString());
      if (reader[_AdjustPrice] != DBNull.Value)
        stockitem.AdjustPrice = decimal.Parse(reader[_AdjustPrice].ToString());
      // ItemType is read as plain text, with no conversion.
      if (reader[_ItemType] != DBNull.Value)
        stockitem.ItemType = reader[_ItemType].ToString();
      if (reader[_AlternativeItem] != DBNull.Value)
        stockitem.AlternativeItem = int.Parse(reader[_AlternativeItem].ToString());
      if (reader[_UseByDate] != DBNull.Value)
        stockitem.UseByDate = DateTime.Parse(reader[_UseByDate].ToString());
      // The image column is read last and cast directly to a byte array, so it must hold binary
      // data. A DBNull sets ProductImage to null explicitly rather than leaving the constructor's
      // value.
      if (reader[_ProductImage] != DBNull.Value)
        stockitem.ProductImage = byteArrayToImage((Byte[])reader[_ProductImage]);
      else
        stockitem.ProductImage = null;
      return stockitem;
    }

    /// <summary>
    /// Returns its argument unchanged. Every successful SelectById, and every item returned by
    /// LoadObjects, passes through here before reaching the caller.
    /// </summary>
    private static StockItem LoadObject(StockItem stockitem)
    {
      return stockitem;
    }

    /// <summary>
    /// Runs LoadObject on each item and collects the results into a new list in the original order.
    /// An empty input gives an empty list.
    /// </summary>
    private static List<StockItem> LoadObjects(List<StockItem> stockitems)
    {
      List<StockItem> o = new List<StockItem>();
      foreach (StockItem stockitem in stockitems)
      {
        o.Add(LoadObject(stockitem));
      }
      return o;
    }
  }
}
