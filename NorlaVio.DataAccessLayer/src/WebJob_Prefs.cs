/*
 * Reads and writes rows of the WebJob_Prefs table as BusinessEntities.WebJob_Prefs objects. Each
 * static method takes its own connection from DataConnection, runs one SQL command, and lets the
 * using block dispose the connection. The SELECT methods bind values through AddParameter, turn
 * each row into an entity with ToObject, and return the result through LoadObjects, or through
 * LoadObject for the single-row lookup. Insert, Update and the deletes build their statements from
 * the column-name fields in the Schemas region and report success as at least one affected row.
 * Insert also writes the generated identity back into the caller's entity.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data;

namespace NorlaVio.DataAccessLayer
{
  /// <summary>
  /// Holds no instance state: every member shown is static, and the column-name strings are the
  /// only data it keeps.
  /// </summary>
  public class WebJob_Prefs : DataAccessObject
  {
    #region Constructors

    public WebJob_Prefs()
    { }

    #endregion

    #region Schemas

    /// <summary>
    /// Every statement in this class takes its table name from here, so a renamed table needs
    /// changing only in this one place.
    /// </summary>
    private static string _tableName = "WebJob_Prefs";
        
    /// <summary>
    /// These strings must equal the database column names, because they are used both to build SQL
    /// text and as the keys ToObject reads from the data reader. ID is left out of the INSERT
    /// column list because the database supplies it.
    /// </summary>
    private static string _ID = "ID";
    private static string _DisplayQuote = "DisplayQuote";
    private static string _DisplayOrderNum = "DisplayOrderNum";
    private static string _DisplayAsset = "DisplayAsset";
    private static string _EnforceJobQA = "EnforceJobQA";
    private static string _EnforceCustomerQA = "EnforceCustomerQA";
    private static string _EnforceAssetQA = "EnforceAssetQA";
    private static string _DisplayParent = "DisplayParent";
    private static string _JobHistoryDepth = "JobHistoryDepth";
    private static string _GetGPS = "GetGPS";
    private static string _GetSignature = "GetSignature";
    private static string _GetFuel = "GetFuel";
    private static string _TimeAudit = "TimeAudit";
    private static string _SendEmails = "SendEmails";

    #endregion

    #region Methods

    /// <summary>
    /// Returns every row of the table, and an empty list when the table has none, never null.
    /// </summary>
    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectAll()
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string textCmd = "SELECT * FROM " + _tableName;
        IDbCommand command = DataConnection.Command(connection, textCmd);
        connection.Open();
        // Columns are later read by name in ToObject, so the column order that SELECT * returns
        // does not matter.
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          entityList.Add(ToObject(reader));
        }
      }

      // The list returned is a new list holding the same entity references that ToObject built.
      return LoadObjects(entityList);
    }

    /// <summary>
    /// Returns the row whose ID matches, or null when no row does.
    /// </summary>
    public static NorlaVio.BusinessEntities.WebJob_Prefs SelectById(Int32 id)
    {
      // If no row matches, this freshly built entity is never replaced, and the ID check below
      // decides what to return.
      NorlaVio.BusinessEntities.WebJob_Prefs instance = new NorlaVio.BusinessEntities.WebJob_Prefs();

      using (IDbConnection connection = DataConnection.Connection())
      {
        // Expands to "SELECT * FROM WebJob_Prefs WHERE ID=@ID".
        string textCmd = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
        IDbCommand command = DataConnection.Command(connection, textCmd);
        AddParameter(command, "ID", id);
        connection.Open();
        IDataReader reader = command.ExecuteReader();
        // If several rows matched, each one overwrites instance, so the last row read is the one
        // returned.
        while (reader.Read())
        {
          instance = ToObject(reader);
        }
      }

      // An ID of zero or less counts as not found, so SelectById for an ID with no row returns
      // null rather than an empty entity.
      if (instance.ID > 0)
        return LoadObject(instance);
      else
        return null;

    }

    /// <summary>
    /// The column name comes from the enum member's ToString, so enum member names must match
    /// column names exactly. The value itself is sent as a parameter.
    /// </summary>
    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName, Object value)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // For an enum member named JobHistoryDepth this builds "SELECT * FROM WebJob_Prefs WHERE
        // JobHistoryDepth = @value".
        string textCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
        IDbCommand command = DataConnection.Command(connection, textCmd);
        AddParameter(command, "@value", value);
        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          entityList.Add(ToObject(reader));
        }
      }
      return LoadObjects(entityList);
    }

    /// <summary>
    /// Like the equality overload, but the comparison operator is supplied by the caller and passed
    /// through CheckOperator before it is put into the SQL text.
    /// </summary>
    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName, string operatorType, Object value)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        // Builds the shape "WHERE <column> <operator> @value". Whatever CheckOperator returns is
        // placed verbatim between the column and the placeholder.
        string textCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
        IDbCommand command = DataConnection.Command(connection, textCmd);
        AddParameter(command, "@value", value);
        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          entityList.Add(ToObject(reader));
        }
      }

      return LoadObjects(entityList);
    }

    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName1, string operatorType1, Object value1, NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName2, string operatorType2, Object value2)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string textCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
        IDbCommand command = DataConnection.Command(connection, textCmd);

        // The parameter names must match the @value1 and @value2 placeholders built into the text
        // above.
        AddParameter(command, "@value1", value1);
        AddParameter(command, "@value2", value2);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          entityList.Add(ToObject(reader));
        }
      }

      return LoadObjects(entityList);
    }

    /// <summary>
    /// Same as the two-condition overload, except that joinOperand is inserted verbatim between the
    /// conditions, for example AND or OR. It does not go through CheckOperator.
    /// </summary>
    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName1, string operatorType1, Object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName2, string operatorType2, Object value2)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string textCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
        IDbCommand command = DataConnection.Command(connection, textCmd);

        AddParameter(command, "@value1", value1);
        AddParameter(command, "@value2", value2);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          entityList.Add(ToObject(reader));
        }
      }

      return LoadObjects(entityList);
    }

    /// <summary>
    /// Three conditions joined by joinOperand1 and joinOperand2 with no parentheses, so SQL
    /// precedence applies. AND binds tighter than OR, so joins of OR then AND evaluate as c1 OR (c2
    /// AND c3).
    /// </summary>
    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName1, string operatorType1, Object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName2, string operatorType2, Object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName3, string operatorType3, Object value3)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        // The extra spaces around the join operands have no effect on the SQL; only the order of
        // the pieces matters.
        string textCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";

        IDbCommand command = DataConnection.Command(connection, textCmd);

        AddParameter(command, "@value1", value1);
        AddParameter(command, "@value2", value2);
        AddParameter(command, "@value3", value3);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          entityList.Add(ToObject(reader));
        }
      }

      return LoadObjects(entityList);
    }

    /// <summary>
    /// An equality filter with the results sorted by sortField. No direction is given, so the sort
    /// is ascending.
    /// </summary>
    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields sortField)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // The sort column also comes from an enum ToString, so it must name a real column, or the
        // database rejects the command.
        string textCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
        IDbCommand command = DataConnection.Command(connection, textCmd);

        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
      
        while (reader.Read())
      {
        entityList.Add(ToObject(reader));
      }
      }
      return LoadObjects(entityList);
    }

    /// <summary>
    /// An operator filter like the two-argument operator overload, with the results sorted
    /// ascending by sortField.
    /// </summary>
    public static List<NorlaVio.BusinessEntities.WebJob_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.WebJob_PrefsFields sortField)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> entityList = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();

      using (IDbConnection connection = DataConnection.Connection())
      {
        string textCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

        IDbCommand command = DataConnection.Command(connection, textCmd);

        AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
          entityList.Add(ToObject(reader));
        }
      }

      return LoadObjects(entityList);
    }

    /// <summary>
    /// Inserts one row from all thirteen preference fields and returns true when a row was added.
    /// The entity is passed by ref, and its ID is replaced with the identity the database
    /// generated.
    /// </summary>
    public static bool Insert(ref NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs)
    {
      int rowsAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // INSERT and SET @ID = SCOPE_IDENTITY() run as one batch, so SCOPE_IDENTITY picks up the
        // identity produced by this insert in the same scope.
        string textCmd = "INSERT INTO " + _tableName + 
        " (" 
                          + _DisplayQuote + ", " 
                          + _DisplayOrderNum + ", " 
                          + _DisplayAsset + ", " 
                          + _EnforceJobQA + ", " 
                          + _EnforceCustomerQA + ", " 
                          + _EnforceAssetQA + ", " 
                          + _DisplayParent + ", " 
                          + _JobHistoryDepth + ", " 
                          + _GetGPS + ", " 
                          + _GetSignature + ", " 
                          + _GetFuel + ", " 
                          + _TimeAudit + ", " 
                          + _SendEmails + 
        ") VALUES (@DisplayQuote, @DisplayOrderNum, @DisplayAsset, @EnforceJobQA, @EnforceCustomerQA, @EnforceAssetQA, @DisplayParent, @JobHistoryDepth, @GetGPS, @GetSignature, @GetFuel, @TimeAudit, @SendEmails) SET @ID = SCOPE_IDENTITY();";

        IDbCommand command = DataConnection.Command(connection, textCmd);
                    
        AddParameter(command, "DisplayQuote", webjob_prefs.DisplayQuote);
        AddParameter(command, "DisplayOrderNum", webjob_prefs.DisplayOrderNum);
        AddParameter(command, "DisplayAsset", webjob_prefs.DisplayAsset);
        AddParameter(command, "EnforceJobQA", webjob_prefs.EnforceJobQA);
        AddParameter(command, "EnforceCustomerQA", webjob_prefs.EnforceCustomerQA);
        AddParameter(command, "EnforceAssetQA", webjob_prefs.EnforceAssetQA);
        AddParameter(command, "DisplayParent", webjob_prefs.DisplayParent);
        AddParameter(command, "JobHistoryDepth", webjob_prefs.JobHistoryDepth);
        AddParameter(command, "GetGPS", webjob_prefs.GetGPS);
        AddParameter(command, "GetSignature", webjob_prefs.GetSignature);
        AddParameter(command, "GetFuel", webjob_prefs.GetFuel);
        AddParameter(command, "TimeAudit", webjob_prefs.TimeAudit);
        AddParameter(command, "SendEmails", webjob_prefs.SendEmails);
        // Declared as an Int32 output parameter with no input value; the batch fills it through
        // SET @ID.
        AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

        // The parameter reference is taken before execution, so its Value can be read once
        // ExecuteNonQuery has returned.
        IDataParameter outID = (IDataParameter)command.Parameters["ID"]; 

        connection.Open();
        // Only the INSERT contributes to this count, so a successful insert yields 1.
        rowsAffected = command.ExecuteNonQuery();
                                // The output value is available only after execution, and the cast
                                // requires it to hold an Int32.
                                webjob_prefs.ID = (Int32)outID.Value;
                
      }

      return rowsAffected > 0;
    }

    /// <summary>
    /// Overwrites all thirteen preference columns of the row whose ID matches the entity. Returns
    /// false when no row has that ID, leaving the table unchanged.
    /// </summary>
    public static bool Update(NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs)
    {
      int rowsAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        string textCmd = "UPDATE " + _tableName + 
                  " SET " 
                    + _DisplayQuote + "=@DisplayQuote, " 
                    + _DisplayOrderNum + "=@DisplayOrderNum, " 
                    + _DisplayAsset + "=@DisplayAsset, " 
                    + _EnforceJobQA + "=@EnforceJobQA, " 
                    + _EnforceCustomerQA + "=@EnforceCustomerQA, " 
                    + _EnforceAssetQA + "=@EnforceAssetQA, " 
                    + _DisplayParent + "=@DisplayParent, " 
                    + _JobHistoryDepth + "=@JobHistoryDepth, " 
                    + _GetGPS + "=@GetGPS, " 
                    + _GetSignature + "=@GetSignature, " 
                    + _GetFuel + "=@GetFuel, " 
                    + _TimeAudit + "=@TimeAudit, " 
                    + _SendEmails + "=@SendEmails WHERE " 
                    + _ID + "=@ID";

        IDbCommand command = DataConnection.Command(connection, textCmd);
                  
        // The parameters are added in a different order from the placeholders in the text. This
        // works because each one is bound by its name, as SQL Server's named @ parameters are.
        AddParameter(command, "ID", webjob_prefs.ID);
        AddParameter(command, "DisplayQuote", webjob_prefs.DisplayQuote);
        AddParameter(command, "DisplayOrderNum", webjob_prefs.DisplayOrderNum);
        AddParameter(command, "DisplayAsset", webjob_prefs.DisplayAsset);
        AddParameter(command, "EnforceJobQA", webjob_prefs.EnforceJobQA);
        AddParameter(command, "EnforceCustomerQA", webjob_prefs.EnforceCustomerQA);
        AddParameter(command, "EnforceAssetQA", webjob_prefs.EnforceAssetQA);
        AddParameter(command, "DisplayParent", webjob_prefs.DisplayParent);
        AddParameter(command, "JobHistoryDepth", webjob_prefs.JobHistoryDepth);
        AddParameter(command, "GetGPS", webjob_prefs.GetGPS);
        AddParameter(command, "GetSignature", webjob_prefs.GetSignature);
        AddParameter(command, "GetFuel", webjob_prefs.GetFuel);
        AddParameter(command, "TimeAudit", webjob_prefs.TimeAudit);
        AddParameter(command, "SendEmails", webjob_prefs.SendEmails);

        connection.Open();
        rowsAffected = command.ExecuteNonQuery();
      }
      return rowsAffected > 0;
    }

    /// <summary>
    /// Only the entity's ID is used; its other properties play no part in choosing the row. Returns
    /// false when no row had that ID.
    /// </summary>
    public static bool Delete(NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs)
    {
      int rowsAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        string textCmd = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
        IDbCommand command = DataConnection.Command(connection, textCmd);
        AddParameter(command, "ID", webjob_prefs.ID);
        connection.Open();
        rowsAffected = command.ExecuteNonQuery();

      }
      return rowsAffected > 0;
    }

    /// <summary>
    /// Removes every row in the table. Returns false when the table was already empty, because zero
    /// rows are affected.
    /// </summary>
    public static bool DeleteAll()
    {
      int rowsAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        string textCmd = "DELETE FROM " + _tableName;

        IDbCommand command = DataConnection.Command(connection, textCmd);

        connection.Open();
        rowsAffected = command.ExecuteNonQuery();
      }
      return rowsAffected > 0;
    }

    #region Data Mining

    /// <summary>
    /// Builds one entity from the current reader row. Each value is converted via ToString and
    /// Parse, so a SQL bit column reads as "True" or "False", which bool.Parse accepts.
    /// </summary>
    private static NorlaVio.BusinessEntities.WebJob_Prefs ToObject(IDataReader reader)
    {
      NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs = new NorlaVio.BusinessEntities.WebJob_Prefs();
      // ID is read with no DBNull check, so every row must carry an ID. A NULL would become an
      // empty string and make Int32.Parse throw.
      webjob_prefs.ID = Int32.Parse(reader[_ID].ToString());
            
      // A NULL column is skipped, which leaves that property at whatever value a newly constructed
      // entity holds.
      if (reader[_DisplayQuote] != System.DBNull.Value)
        webjob_prefs.DisplayQuote = bool.Parse(reader[_DisplayQuote].ToString());
      if (reader[_DisplayOrderNum] != System.DBNull.Value)
        webjob_prefs.DisplayOrderNum = bool.Parse(reader[_DisplayOrderNum].ToString());
      if (reader[_DisplayAsset] != System.DBNull.Value)
        webjob_prefs.DisplayAsset = bool.Parse(reader[_DisplayAsset].ToString());
      if (reader[_EnforceJobQA] != System.DBNull.Value)
        webjob_prefs.EnforceJobQA = bool.Parse(reader[_EnforceJobQA].ToString());
      if (reader[_EnforceCustomerQA] != System.DBNull.Value)
        webjob_prefs.EnforceCustomerQA = bool.Parse(reader[_EnforceCustomerQA].ToString());
      if (reader[_EnforceAssetQA] != System.DBNull.Value)
        webjob_prefs.EnforceAssetQA = bool.Parse(reader[_EnforceAssetQA].ToString());
      if (reader[_DisplayParent] != System.DBNull.Value)
        webjob_prefs.DisplayParent = bool.Parse(reader[_DisplayParent].ToString());
      // The only integer preference column. A stored value outside the Int32 range makes
      // Int32.Parse throw OverflowException.
      if (reader[_JobHistoryDepth] != System.DBNull.Value)
        webjob_prefs.JobHistoryDepth = Int32.Parse(reader[_JobHistoryDepth].ToString());
      if (reader[_GetGPS] != System.DBNull.Value)
        webjob_prefs.GetGPS = bool.Parse(reader[_GetGPS].ToString());
      if (reader[_GetSignature] != System.DBNull.Value)
        webjob_prefs.GetSignature = bool.Parse(reader[_GetSignature].ToString());
      if (reader[_GetFuel] != System.DBNull.Value)
        webjob_prefs.GetFuel = bool.Parse(reader[_GetFuel].ToString());
      if (reader[_TimeAudit] != System.DBNull.Value)
        webjob_prefs.TimeAudit = bool.Parse(reader[_TimeAudit].ToString());
      if (reader[_SendEmails] != System.DBNull.Value)
        webjob_prefs.SendEmails = bool.Parse(reader[_SendEmails].ToString());
            
      return webjob_prefs;
    }

    /// <summary>
    /// Returns its argument unchanged, so the read methods hand back exactly the objects ToObject
    /// created.
    /// </summary>
    private static NorlaVio.BusinessEntities.WebJob_Prefs LoadObject(NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs)
    {
      return webjob_prefs;
    }

    /// <summary>
    /// Produces a new list in the same order as the input, with each item passed through
    /// LoadObject. An empty input gives an empty list.
    /// </summary>
    private static List<NorlaVio.BusinessEntities.WebJob_Prefs> LoadObjects(List<NorlaVio.BusinessEntities.WebJob_Prefs> webjob_prefss)
    {
      List<NorlaVio.BusinessEntities.WebJob_Prefs> instances = new List<NorlaVio.BusinessEntities.WebJob_Prefs>();
      foreach (NorlaVio.BusinessEntities.WebJob_Prefs item in webjob_prefss)
        instances.Add(LoadObject(item));
      return instances;
    }
      
    #endregion

    #endregion
  }
}
