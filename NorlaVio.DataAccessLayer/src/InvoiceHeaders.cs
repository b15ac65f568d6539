/*
 * Maps rows of the InvoiceHeaders table to InvoiceHeader objects through static methods, each of
 * which opens its own connection from DataConnection, builds SQL text from the column-name
 * constants, binds values with AddParameter and runs the command. Every read path turns each
 * reader row into a header with ToObject and then passes the results through LoadObjects or
 * LoadObject before returning them. Insert, Update and Delete report success as whether at least
 * one row was affected. Insert also writes the database-assigned ID back into the caller's object.
 * The only state shared between calls is the set of static name constants.
 */
using System;
using System.Collections.Generic;

using System.Data;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
  /// <summary>
  /// Only static members are used here; AddParameter and CheckOperator are not declared in this
  /// class and are inherited through DataAccessObject.
  /// </summary>
  public class InvoiceHeaders : DataAccessObject
  {
    #region //Constants
    /// <summary>
    /// The table name is spliced into every statement as text rather than bound as a parameter, so
    /// it must be a valid table identifier.
    /// </summary>
    private static string _tableName = "InvoiceHeaders";

    /// <summary>
    /// Each column-name constant serves twice, as an identifier in the SQL text and as the key
    /// ToObject uses to read reader columns, so a rename must match the table in both roles.
    /// </summary>
    private static string _ID = "ID";
    private static string _InvoiceNum = "InvoiceNum";
    private static string _CreditNote = "CreditNote";
    private static string _InvDate = "InvDate";
    private static string _InvClient = "InvClient";
    private static string _OrderNum = "OrderNum";
    private static string _QuoteNum = "QuoteNum";
    private static string _MasterJobNum = "MasterJobNum";
    private static string _ProjectID = "ProjectID";
    private static string _InvTotal = "InvTotal";
    private static string _InvStatus = "InvStatus";
    private static string _Paid = "Paid";
    private static string _BalanceOwing = "BalanceOwing";
    private static string _RaisedBy = "RaisedBy";
    private static string _UpdateUser = "UpdateUser";
    private static string _Updated = "Updated";
    #endregion


    #region //Methods
    public static List<InvoiceHeader> SelectAll()
    {
      List<InvoiceHeader> invoiceheaders = new List<InvoiceHeader>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        // Selecting every column lets ToObject find all sixteen column names it reads from each
        // row.
        string sqlCommand = "SELECT * FROM " + _tableName;
        IDbCommand command = DataConnection.Command(connection, sqlCommand);
        
        // The connection is opened just before execution and closed by the using block only after
        // all rows have been read.
        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          invoiceheaders.Add(ToObject(reader));
        }
      }      
      // An empty table yields an empty list, not null.
      return LoadObjects(invoiceheaders);
    }

    public static InvoiceHeader SelectById(int id)
    {
      // This is a placeholder; if no row matches, this untouched instance is what the ID check
      // below sees.
      InvoiceHeader invoiceheader = new InvoiceHeader();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlCommand = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
        IDbCommand command = DataConnection.Command(connection, sqlCommand);
        AddParameter(command, "ID", id);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        // Each row read replaces the previous one, so if several rows came back only the last
        // would be kept.
        while (reader.Read())
        {
          invoiceheader = ToObject(reader);
        }
      }
      // A header is returned only when its ID is positive, otherwise null, so callers must test
      // for null. For example, a row with ID 42 passes, while a missing row leaves the
      // placeholder, whose ID comes from InvoiceHeader's own initialisation.
      if (invoiceheader.ID > 0)
      {
        return LoadObject(invoiceheader);
      }
      else
      {
        return null;
      }
    }


    public static List<InvoiceHeader> SelectBy(Constants.InvoiceHeaderFields fieldName, object value)
    {
      List<InvoiceHeader> invoiceheaders = new List<InvoiceHeader>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
        IDbCommand command = DataConnection.Command(connection, sqlCommand);
        // Only the compared value is parameterised; the column name comes from the enum text.
        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          invoiceheaders.Add(ToObject(reader));
        }
      }
      return LoadObjects(invoiceheaders);
    }

    public static List<InvoiceHeader> SelectBy(Constants.InvoiceHeaderFields fieldName, string operatorType, object value)
    {
      List<InvoiceHeader> invoiceheaders = new List<InvoiceHeader>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
        IDbCommand command = DataConnection.Command(connection, sqlCommand);
        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          invoiceheaders.Add(ToObject(reader));
        }
      }
      return LoadObjects(invoiceheaders);
    }
    
    /// <summary>
    /// The sortField member name is appended after ORDER BY with no direction, so rows come back in
    /// ascending order of that column.
    /// </summary>
    public static List<InvoiceHeader> SelectBy(Constants.InvoiceHeaderFields fieldName, object value, Constants.InvoiceHeaderFields sortField)
    {
      List<InvoiceHeader> invoiceheaders = new List<InvoiceHeader>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
        IDbCommand command = DataConnection.Command(connection, sqlCommand);
        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          invoiceheaders.Add(ToObject(reader));
        }
      }
      return LoadObjects(invoiceheaders);
    }

    /// <summary>
    /// Combines the checked operator with the ORDER BY clause, applying the same naming rules as
    /// the other overloads to both enum arguments.
    /// </summary>
    public static List<InvoiceHeader> SelectBy(Constants.InvoiceHeaderFields fieldName, string operatorType, object value, Constants.InvoiceHeaderFields sortField)
    {
      List<InvoiceHeader> invoiceheaders = new List<InvoiceHeader>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
        IDbCommand command = DataConnection.Command(connection, sqlCommand);
        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          invoiceheaders.Add(ToObject(reader));
        }
      }
      return LoadObjects(invoiceheaders);
    }
    
    public static bool Insert(ref InvoiceHeader invoiceheader)
    {
      int rowsAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // ID is left out of the column list because the database assigns it; SCOPE_IDENTITY()
        // returns the identity created by this INSERT in the same scope, and the SET copies it
        // into the output @ID. The VALUES placeholders follow the same order as the column list.
        string sqlCommand =
          "INSERT INTO " + _tableName +
          " ("
          + _InvoiceNum +
          ", " + _CreditNote +
          ", " + _InvDate +
          ", " + _InvClient +
          ", " + _OrderNum +
          ", " + _QuoteNum +
          ", " + _MasterJobNum +
          ", " + _ProjectID +
          ", " + _InvTotal +
          ", " + _InvStatus +
          ", " + _Paid +
          ", " + _BalanceOwing +
          ", " + _RaisedBy +
          ", " + _UpdateUser + 
          ", " + _Updated +
          ") VALUES (@InvoiceNum, @CreditNote, @InvDate, @InvClient, @OrderNum, @QuoteNum, @MasterJobNum, @ProjectID, @InvTotal, @InvStatus, @Paid, @BalanceOwing, @RaisedBy, @UpdateUser, @Updated) SET @ID = SCOPE_IDENTITY();";
        IDbCommand command = DataConnection.Command(connection, sqlCommand);

        AddParameter(command, "InvoiceNum", invoiceheader.InvoiceNum);
        AddParameter(command, "CreditNote", invoiceheader.CreditNote);
        AddParameter(command, "InvDate", invoiceheader.InvDate);
        AddParameter(command, "InvClient", invoiceheader.InvClient);
        AddParameter(command, "OrderNum", invoiceheader.OrderNum);
        AddParameter(command, "QuoteNum", invoiceheader.QuoteNum);
        AddParameter(command, "MasterJobNum", invoiceheader.MasterJobNum);
        AddParameter(command, "ProjectID", invoiceheader.ProjectID);
        AddParameter(command, "InvTotal", invoiceheader.InvTotal);
        AddParameter(command, "InvStatus", invoiceheader.InvStatus);
        AddParameter(command, "Paid", invoiceheader.Paid);
        AddParameter(command, "BalanceOwing", invoiceheader.BalanceOwing);
        AddParameter(command, "RaisedBy", invoiceheader.RaisedBy);
        AddParameter(command, "UpdateUser", invoiceheader.UpdateUser);
        AddParameter(command, "Updated", invoiceheader.Updated);
        // The output parameter carries no input value and is typed Int32 so it can receive the new
        // identity.
        AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

        // The reference is taken before execution; its Value is only filled in once
        // ExecuteNonQuery has run.
        IDataParameter param = (IDataParameter)command.Parameters["ID"];
        connection.Open();
        rowsAffected = command.ExecuteNonQuery();
        // The new identity is copied onto the caller's object. For example, if the row receives
        // identity 1051, invoiceheader.ID becomes 1051.
        invoiceheader.ID = (int)param.Value;
      }

      // Returns true when the INSERT added a row.
      if (rowsAffected > 0)
      {
        return true;
      }

      return false;
    }

    public static bool Update(InvoiceHeader invoiceheader)
    {
      int rowsAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // Every column except ID is rewritten from the object, so a caller should start from a
        // fully loaded header; any property it never set is written as whatever value the object
        // holds.
        string sqlCommand =
          "UPDATE " + _tableName +
          " SET " + 
          _InvoiceNum + 
          "=@InvoiceNum, " +
          _CreditNote + 
          "=@CreditNote, " +
          _InvDate + 
          "=@InvDate, " +
          _InvClient + 
          "=@InvClient, " +
          _OrderNum + 
          "=@OrderNum, " +
          _QuoteNum + 
          "=@QuoteNum, " +
          _MasterJobNum + 
          "=@MasterJobNum, " +
          _ProjectID + 
          "=@ProjectID, " +
          _InvTotal + 
          "=@InvTotal, " +
          _InvStatus + 
          "=@InvStatus, " +
          _Paid + 
          "=@Paid, " +
          _BalanceOwing + 
          "=@BalanceOwing, " +
          _RaisedBy + 
          "=@RaisedBy, " +
          _UpdateUser +
          "=@UpdateUser, " +
          _Updated +
          "=@Updated " +
          "WHERE " + _ID + "=@ID";
        IDbCommand command = DataConnection.Command(connection, sqlCommand);

        // ID only selects the row to change. When no row has that ID, zero rows are affected and
        // the method returns false.
        AddParameter(command, "ID", invoiceheader.ID);
        AddParameter(command, "InvoiceNum", invoiceheader.InvoiceNum);
        AddParameter(command, "CreditNote", invoiceheader.CreditNote);
        AddParameter(command, "InvDate", invoiceheader.InvDate);
        AddParameter(command, "InvClient", invoiceheader.InvClient);
        AddParameter(command, "OrderNum", invoiceheader.OrderNum);
        AddParameter(command, "QuoteNum", invoiceheader.QuoteNum);
        AddParameter(command, "MasterJobNum", invoiceheader.MasterJobNum);
        AddParameter(command, "ProjectID", invoiceheader.ProjectID);
        AddParameter(command, "InvTotal", invoiceheader.InvTotal);
        AddParameter(command, "InvStatus", invoiceheader.InvStatus);
        AddParameter(command, "Paid", invoiceheader.Paid);
        AddParameter(command, "BalanceOwing", invoiceheader.BalanceOwing);
        AddParameter(command, "RaisedBy", invoiceheader.RaisedBy);
        AddParameter(command, "UpdateUser", invoiceheader.UpdateUser);
        AddParameter(command, "Updated", invoiceheader.Updated);

        connection.Open();
        rowsAffected = command.ExecuteNonQuery();
      }

      if (rowsAffected > 0)
      {
        return true;
      }

      return false;
    }

    public static bool Delete(InvoiceHeader invoiceheader)
    {
      int rowsAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // Only the ID of the passed header is used; its other properties play no part in choosing
        // the row.
        string sqlCommand = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
        IDbCommand command = DataConnection.Command(connection, sqlCommand);
        AddParameter(command, "ID", invoiceheader.ID);

        connection.Open();
        rowsAffected = command.ExecuteNonQuery();
      }

      // Returns false when nothing was deleted, for example when the row had already been removed.
      if (rowsAffected > 0)
      {
        return true;
      }

      return false;
    }

    #region //Helper Methods
    private static InvoiceHeader ToObject(IDataReader reader)
    {
      InvoiceHeader invoiceheader = new InvoiceHeader();

      // ID has no DBNull check: DBNull's text is empty, and int.Parse rejects empty text with an
      // exception, so every row must carry an ID.
      invoiceheader.ID = int.Parse(reader[_ID].ToString());
      // Columns holding DBNull are skipped, leaving that property at its initial value on the new
      // header.
      if (reader[_InvoiceNum] != DBNull.Value)
        invoiceheader.InvoiceNum = reader[_InvoiceNum].ToString();
      if (reader[_CreditNote] != DBNull.Value)
        invoiceheader.CreditNote = bool.Parse(reader[_CreditNote].ToString());
      if (reader[_InvDate] != DBNull.Value)
        invoiceheader.InvDate = DateTime.Parse(reader[_InvDate].ToString());
      if (reader[_InvClient] != DBNull.Value)
        invoiceheader.InvClient = int.Parse(reader[_InvClient].ToString());
      if (reader[_OrderNum] != DBNull.Value)
        invoiceheader.OrderNum = reader[_OrderNum].ToString();
      if (reader[_QuoteNum] != DBNull.Value)
        invoiceheader.QuoteNum = reader[_QuoteNum].ToString();
      if (reader[_MasterJobNum] != DBNull.Value)
        invoiceheader.MasterJobNum = int.Parse(reader[_MasterJobNum].ToString());
      if (reader[_ProjectID] != DBNull.Value)
        invoiceheader.ProjectID = int.Parse(reader[_ProjectID].ToString());
      if (reader[_InvTotal] != DBNull.Value)
        invoiceheader.InvTotal = decimal.Parse(reader[_InvTotal].ToString());
      if (reader[_InvStatus] != DBNull.Value)
        invoiceheader.InvStatus = int.Parse(reader[_InvStatus].ToString());
      if (reader[_Paid] != DBNull.Value)
        invoiceheader.Paid = bool.Parse(reader[_Paid].ToString());
      if (reader[_BalanceOwing] != DBNull.Value)
        invoiceheader.BalanceOwing = decimal.Parse(reader[_BalanceOwing].ToString());
      if (reader[_RaisedBy] != DBNull.Value)
        invoiceheader.RaisedBy = reader[_RaisedBy].ToString();
      if (reader[_UpdateUser] != DBNull.Value)
        invoiceheader.UpdateUser = reader[_UpdateUser].ToString();
      if (reader[_Updated] != DBNull.Value)
        invoiceheader.Updated = DateTime.Parse(reader[_Updated].ToString());

      return invoiceheader;
    }

    /// <summary>
    /// Every header returned by the select methods passes through here, and the same instance comes
    /// back unchanged.
    /// </summary>
    private static InvoiceHeader LoadObject(InvoiceHeader invoiceheader)
    {
      return invoiceheader;
    }

    private static List<InvoiceHeader> LoadObjects(List<InvoiceHeader> invoiceheaders)
    {
      // Builds a new list holding the same objects in the same order, so the reader's row order is
      // preserved.
      List<InvoiceHeader> records = new List<InvoiceHeader>();
      foreach (InvoiceHeader invoiceheader in invoiceheaders)
      {
        records.Add(LoadObject(invoiceheader));
      }
      return records;
    }
    #endregion
    #endregion
  }
}
