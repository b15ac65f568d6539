/*
 * Maps rows of the NorlaVio_Prefs table to NorlaVio_Pref objects and back, using static ADO.NET
 * methods. Every method gets its own connection from DataConnection inside a using block and
 * builds its command with DataConnection.Command. Values go in through
 * DataAccessObject.AddParameter, and the connection is opened only just before the command runs.
 * Read methods turn each row into an object with ToObject, then pass the results through
 * LoadObject or LoadObjects before returning. Insert, Update and Delete return true when at least
 * one row is affected, and Insert also writes the new identity back into the caller's object.
 */
namespace NorlaVio.DataAccessLayer
{
  using NorlaVio.BusinessEntities;
  using NorlaVio.BusinessEntities.Constants;
  using System;
  using System.Collections.Generic;
  using System.Data;

  /// <summary>
  /// No CheckOperator is declared in this class, yet the operator overloads call it unqualified, so
  /// it resolves through the DataAccessObject base.
  /// </summary>
  public class NorlaVio_Prefs : DataAccessObject
  {
    /// <summary>
    /// Table name placed into every SQL statement below; changing it retargets all queries,
    /// inserts, updates and deletes at once.
    /// </summary>
    private static string _tableName = "NorlaVio_Prefs";

    /// <summary>
    /// Each column-name string is used both in SQL text and as the IDataReader key in ToObject, so
    /// it must match the database column exactly. The @ parameter names in Insert and Update are
    /// separate literals, so renaming a column means changing both places.
    /// </summary>
    private static string _ID = "ID";
    private static string _TradingAs = "TradingAs";
    private static string _AutoEdit = "AutoEdit";
    private static string _AutoConfirm = "AutoConfirm";
    private static string _CloseAfterSaving = "CloseAfterSaving";
    private static string _AutoEmail = "AutoEmail";
    private static string _EnforceQA = "EnforceQA";
    private static string _SimpleJob = "SimpleJob";
    private static string _AppLaunch = "AppLaunch";
    private static string _ShowTips = "ShowTips";
    private static string _StartJobs = "StartJobs";
    private static string _StartDiary = "StartDiary";
    private static string _SaveLayouts = "SaveLayouts";
    private static string _UserLayouts = "UserLayouts";
    private static string _GSTRate = "GSTRate";
    private static string _ManagerRpt = "ManagerRpt";
    private static string _MgrRptFreq = "MgrRptFreq";
    private static string _DestFax = "DestFax";
    private static string _DestEmail = "DestEmail";
    private static string _RptPath = "RptPath";
    private static string _BackupPath = "BackupPath";
    private static string _MDFPath = "MDFPath";
    private static string _SQLExpress = "SQLExpress";

    /// <summary>
    /// Reads every row with no filter and in whatever order the database returns them. An empty
    /// table yields an empty list, not null.
    /// </summary>
    public static List<NorlaVio_Pref> SelectAll()
    {
      List<NorlaVio_Pref> norlavio_prefs = new List<NorlaVio_Pref>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        string commandText = "SELECT * FROM " + NorlaVio_Prefs._tableName;
        IDbCommand command = DataConnection.Command(connection, commandText);
        connection.Open();
		// The reader is read to the end inside the using block because it needs the open
		// connection, which is disposed when the block exits.
		IDataReader reader = command.ExecuteReader();
		while (reader.Read())
		{
          norlavio_prefs.Add(NorlaVio_Prefs.ToObject(reader));
        }
      }
      return NorlaVio_Prefs.LoadObjects(norlavio_prefs);
    }

    /// <summary>
    /// Returns the row whose ID matches, or null when none qualifies.
    /// </summary>
    public static NorlaVio_Pref SelectById(int id)
    {
      NorlaVio_Pref norlavio_pref = new NorlaVio_Pref();
      using (IDbConnection connection = DataConnection.Connection())
      {
        string commandText = String.Format("SELECT * FROM {0} WHERE {1}=@ID", NorlaVio_Prefs._tableName, NorlaVio_Prefs._ID);
        IDbCommand command = DataConnection.Command(connection, commandText);
        DataAccessObject.AddParameter(command, "ID", id);
        connection.Open();
		IDataReader reader = command.ExecuteReader();
		// If several rows share the ID, each one overwrites the previous, so only the last row
		// read is kept.
		while (reader.Read())
		{
          norlavio_pref = NorlaVio_Prefs.ToObject(reader);
        }
      }
      // When no row is read, the object built at the start is returned only if its constructor
      // left an ID above zero. A stored row whose ID is zero or negative also gives null.
      if (norlavio_pref.ID > 0)
      {
        return NorlaVio_Prefs.LoadObject(norlavio_pref);
      }
      return null;
    }

    /// <summary>
    /// The enum member's name is used as the column name, so every NorlaVio_PrefFields member must
    /// be spelled exactly like a column. An empty list comes back when nothing matches.
    /// </summary>
    public static List<NorlaVio_Pref> SelectBy(NorlaVio_PrefFields fieldName, object value)
    {
      List<NorlaVio_Pref> norlavio_prefs = new List<NorlaVio_Pref>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // Only the value is a parameter. The column name comes from fieldName.ToString() and is
        // spliced into the text, so a member named TradingAs produces "SELECT * FROM
        // NorlaVio_Prefs WHERE TradingAs = @value".
        string commandText = "SELECT * FROM " + NorlaVio_Prefs._tableName + " WHERE " + fieldName.ToString() + " = @value";
        IDbCommand command = DataConnection.Command(connection, commandText);
        DataAccessObject.AddParameter(command, "@value", value);
        connection.Open();
		IDataReader reader = command.ExecuteReader();
		while (reader.Read())
		{
          norlavio_prefs.Add(NorlaVio_Prefs.ToObject(reader));
        }
      }
      return NorlaVio_Prefs.LoadObjects(norlavio_prefs);
    }

    /// <summary>
    /// Same as the equality overload, except the comparison text is supplied by the caller and
    /// passed through CheckOperator first.
    /// </summary>
    public static List<NorlaVio_Pref> SelectBy(NorlaVio_PrefFields fieldName, string operatorType, object value)
    {
      List<NorlaVio_Pref> norlavio_prefs = new List<NorlaVio_Pref>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // Whatever CheckOperator returns is placed between the column and @value. If it returned
        // ">" for a member named GSTRate, the text would read "... WHERE GSTRate > @value".
        string commandText = "SELECT * FROM " + NorlaVio_Prefs._tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
        IDbCommand command = DataConnection.Command(connection, commandText);
        DataAccessObject.AddParameter(command, "@value", value);
        connection.Open();
		IDataReader reader = command.ExecuteReader();
		while (reader.Read())
		{
          norlavio_prefs.Add(NorlaVio_Prefs.ToObject(reader));
        }
      }
      return NorlaVio_Prefs.LoadObjects(norlavio_prefs);
    }

    /// <summary>
    /// Equality filter with the rows sorted by a second column. Both column names come from enum
    /// member names.
    /// </summary>
    public static List<NorlaVio_Pref> SelectBy(NorlaVio_PrefFields fieldName, object value, NorlaVio_PrefFields sortField)
    {
      List<NorlaVio_Pref> norlavio_prefs = new List<NorlaVio_Pref>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        // ORDER BY has no direction, so the database's default ascending order applies. Members
        // named AutoEmail and ID would give "... WHERE AutoEmail = @value ORDER BY ID".
        string commandText = "SELECT * FROM " + NorlaVio_Prefs._tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
        IDbCommand command = DataConnection.Command(connection, commandText);
        DataAccessObject.AddParameter(command, "@value", value);
        connection.Open();
		IDataReader reader = command.ExecuteReader();
		while (reader.Read())
		{
          norlavio_prefs.Add(NorlaVio_Prefs.ToObject(reader));
        }
      }
      return NorlaVio_Prefs.LoadObjects(norlavio_prefs);
    }

    /// <summary>
    /// Combines the caller-chosen operator with sorting; the operator goes through CheckOperator
    /// and the sort column through the enum name.
    /// </summary>
    public static List<NorlaVio_Pref> SelectBy(NorlaVio_PrefFields fieldName, string operatorType, object value, NorlaVio_PrefFields sortField)
    {
      List<NorlaVio_Pref> norlavio_prefs = new List<NorlaVio_Pref>();
      using (IDbConnection connection = DataConnection.Connection())
      {
        string commandText = "SELECT * FROM " + NorlaVio_Prefs._tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
        IDbCommand command = DataConnection.Command(connection, commandText);
        DataAccessObject.AddParameter(command, "@value", value);
        connection.Open();
		IDataReader reader = command.ExecuteReader();
		while (reader.Read())
		{
          norlavio_prefs.Add(NorlaVio_Prefs.ToObject(reader));
        }
      }
      return NorlaVio_Prefs.LoadObjects(norlavio_prefs);
    }

    /// <summary>
    /// Adds one row from the object's properties. The ID is passed by ref so that the identity
    /// written after execution reaches the caller's variable.
    /// </summary>
    public static Boolean Insert(ref NorlaVio_Pref norlavio_pref)
    {
      Int32 rowAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // ID is left out of the column list because the database generates it. The 22 columns and
        // the 22 VALUES parameters must stay in the same order. SCOPE_IDENTITY returns the
        // identity created by this INSERT in the current scope, and it is copied into the @ID
        // output parameter.
        string commandText = "INSERT INTO " + NorlaVio_Prefs._tableName + " (" + NorlaVio_Prefs._TradingAs + ", " + NorlaVio_Prefs._AutoEdit + ", " + NorlaVio_Prefs._AutoConfirm + ", " + NorlaVio_Prefs._CloseAfterSaving + ", " + NorlaVio_Prefs._AutoEmail + ", " + NorlaVio_Prefs._EnforceQA + ", " + NorlaVio_Prefs._SimpleJob + ", " + NorlaVio_Prefs._AppLaunch + ", " + NorlaVio_Prefs._ShowTips + ", " + NorlaVio_Prefs._StartJobs + ", " + NorlaVio_Prefs._StartDiary + ", " + NorlaVio_Prefs._SaveLayouts + ", " + NorlaVio_Prefs._UserLayouts + ", " + NorlaVio_Prefs._GSTRate + ", " + NorlaVio_Prefs._ManagerRpt + ", " + NorlaVio_Prefs._MgrRptFreq + ", " + NorlaVio_Prefs._DestFax + ", " + NorlaVio_Prefs._DestEmail + ", " + NorlaVio_Prefs._RptPath + ", " + NorlaVio_Prefs._BackupPath + ", " + NorlaVio_Prefs._MDFPath + ", " + NorlaVio_Prefs._SQLExpress + ") VALUES (@TradingAs, @AutoEdit, @AutoConfirm, @CloseAfterSaving, @AutoEmail, @EnforceQA, @SimpleJob, @AppLaunch, @ShowTips, @StartJobs, @StartDiary, @SaveLayouts, @UserLayouts, @GSTRate, @ManagerRpt, @MgrRptFreq, @DestFax, @DestEmail, @RptPath, @BackupPath, @MDFPath, @SQLExpress) SET @ID = SCOPE_IDENTITY();";
        IDbCommand command = DataConnection.Command(connection, commandText);
        DataAccessObject.AddParameter(command, "TradingAs", norlavio_pref.TradingAs);
        DataAccessObject.AddParameter(command, "AutoEdit", norlavio_pref.AutoEdit);
        DataAccessObject.AddParameter(command, "AutoConfirm", norlavio_pref.AutoConfirm);
        DataAccessObject.AddParameter(command, "CloseAfterSaving", norlavio_pref.CloseAfterSaving);
        DataAccessObject.AddParameter(command, "AutoEmail", norlavio_pref.AutoEmail);
        DataAccessObject.AddParameter(command, "EnforceQA", norlavio_pref.EnforceQA);
        DataAccessObject.AddParameter(command, "SimpleJob", norlavio_pref.SimpleJob);
        DataAccessObject.AddParameter(command, "AppLaunch", norlavio_pref.AppLaunch);
        DataAccessObject.AddParameter(command, "ShowTips", norlavio_pref.ShowTips);
        DataAccessObject.AddParameter(command, "StartJobs", norlavio_pref.StartJobs);
        DataAccessObject.AddParameter(command, "StartDiary", norlavio_pref.StartDiary);
        DataAccessObject.AddParameter(command, "SaveLayouts", norlavio_pref.SaveLayouts);
        DataAccessObject.AddParameter(command, "UserLayouts", norlavio_pref.UserLayouts);
        DataAccessObject.AddParameter(command, "GSTRate", norlavio_pref.GSTRate);
        DataAccessObject.AddParameter(command, "ManagerRpt", norlavio_pref.ManagerRpt);
        DataAccessObject.AddParameter(command, "MgrRptFreq", norlavio_pref.MgrRptFreq);
        DataAccessObject.AddParameter(command, "DestFax", norlavio_pref.DestFax);
        DataAccessObject.AddParameter(command, "DestEmail", norlavio_pref.DestEmail);
        DataAccessObject.AddParameter(command, "RptPath", norlavio_pref.RptPath);
        DataAccessObject.AddParameter(command, "BackupPath", norlavio_pref.BackupPath);
        DataAccessObject.AddParameter(command, "MDFPath", norlavio_pref.MDFPath);
        DataAccessObject.AddParameter(command, "SQLExpress", norlavio_pref.SQLExpress);
        // The output parameter starts with a null value and is typed Int32 so that the database
        // can fill it with the new key.
        DataAccessObject.AddParameter(command, "ID", null, System.Data.DbType.Int32, System.Data.ParameterDirection.Output);
        // The parameter is kept in a variable so that its Value can still be read after
        // ExecuteNonQuery fills it in.
        IDataParameter outputParameter = (IDataParameter)command.Parameters["ID"];      
        connection.Open();
        rowAffected = command.ExecuteNonQuery();
        // The cast needs the output to come back as a boxed int; a DBNull there would throw
        // InvalidCastException. For example, if the new row gets identity 17, the caller's object
        // now has ID 17.
        norlavio_pref.ID = (int)outputParameter.Value;
      }
      // True when the database reports at least one affected row; false when the count is zero.
      return (rowAffected > 0);
    }

    /// <summary>
    /// Overwrites all 22 non-key columns of the row whose ID matches the object's ID. An object
    /// that has never been inserted, for example with ID 0, matches no row, so the method returns
    /// false.
    /// </summary>
    public static Boolean Update(NorlaVio_Pref norlavio_pref)
    {
      Int32 rowAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        // The SET list must list every column, because any column left out keeps its old stored
        // value while the object may hold a new one.
        string commandText = "UPDATE " + NorlaVio_Prefs._tableName + " SET " + NorlaVio_Prefs._TradingAs + "=@TradingAs, " + NorlaVio_Prefs._AutoEdit + "=@AutoEdit, " + NorlaVio_Prefs._AutoConfirm + "=@AutoConfirm, " + NorlaVio_Prefs._CloseAfterSaving + "=@CloseAfterSaving, " + NorlaVio_Prefs._AutoEmail + "=@AutoEmail, " + NorlaVio_Prefs._EnforceQA + "=@EnforceQA, " + NorlaVio_Prefs._SimpleJob + "=@SimpleJob, " + NorlaVio_Prefs._AppLaunch + "=@AppLaunch, " + NorlaVio_Prefs._ShowTips + "=@ShowTips, " + NorlaVio_Prefs._StartJobs + "=@StartJobs, " + NorlaVio_Prefs._StartDiary + "=@StartDiary, " + NorlaVio_Prefs._SaveLayouts + "=@SaveLayouts, " + NorlaVio_Prefs._UserLayouts + "=@UserLayouts, " + NorlaVio_Prefs._GSTRate + "=@GSTRate, " + NorlaVio_Prefs._ManagerRpt + "=@ManagerRpt, " + NorlaVio_Prefs._MgrRptFreq + "=@MgrRptFreq, " + NorlaVio_Prefs._DestFax + "=@DestFax, " + NorlaVio_Prefs._DestEmail + "=@DestEmail, " + NorlaVio_Prefs._RptPath + "=@RptPath, " + NorlaVio_Prefs._BackupPath + "=@BackupPath, " + NorlaVio_Prefs._MDFPath + "=@MDFPath, " + NorlaVio_Prefs._SQLExpress + "=@SQLExpress WHERE " + NorlaVio_Prefs._ID + "=@ID";
        IDbCommand command = DataConnection.Command(connection, commandText);
        // ID is used only in the WHERE clause, so this method cannot change a row's key.
        DataAccessObject.AddParameter(command, "ID", norlavio_pref.ID);
        DataAccessObject.AddParameter(command, "TradingAs", norlavio_pref.TradingAs);
        DataAccessObject.AddParameter(command, "AutoEdit", norlavio_pref.AutoEdit);
        DataAccessObject.AddParameter(command, "AutoConfirm", norlavio_pref.AutoConfirm);
        DataAccessObject.AddParameter(command, "CloseAfterSaving", norlavio_pref.CloseAfterSaving);
        DataAccessObject.AddParameter(command, "AutoEmail", norlavio_pref.AutoEmail);
        DataAccessObject.AddParameter(command, "EnforceQA", norlavio_pref.EnforceQA);
        DataAccessObject.AddParameter(command, "SimpleJob", norlavio_pref.SimpleJob);
        DataAccessObject.AddParameter(command, "AppLaunch", norlavio_pref.AppLaunch);
        DataAccessObject.AddParameter(command, "ShowTips", norlavio_pref.ShowTips);
        DataAccessObject.AddParameter(command, "StartJobs", norlavio_pref.StartJobs);
        DataAccessObject.AddParameter(command, "StartDiary", norlavio_pref.StartDiary);
        DataAccessObject.AddParameter(command, "SaveLayouts", norlavio_pref.SaveLayouts);
        DataAccessObject.AddParameter(command, "UserLayouts", norlavio_pref.UserLayouts);
        DataAccessObject.AddParameter(command, "GSTRate", norlavio_pref.GSTRate);
        DataAccessObject.AddParameter(command, "ManagerRpt", norlavio_pref.ManagerRpt);
        DataAccessObject.AddParameter(command, "MgrRptFreq", norlavio_pref.MgrRptFreq);
        DataAccessObject.AddParameter(command, "DestFax", norlavio_pref.DestFax);
        DataAccessObject.AddParameter(command, "DestEmail", norlavio_pref.DestEmail);
        DataAccessObject.AddParameter(command, "RptPath", norlavio_pref.RptPath);
        DataAccessObject.AddParameter(command, "BackupPath", norlavio_pref.BackupPath);
        DataAccessObject.AddParameter(command, "MDFPath", norlavio_pref.MDFPath);
        DataAccessObject.AddParameter(command, "SQLExpress", norlavio_pref.SQLExpress);
        connection.Open();
        rowAffected = command.ExecuteNonQuery();       
      }
      return (rowAffected > 0);
    }

    /// <summary>
    /// Removes the row matching the object's ID. No other property is read, and false comes back
    /// when no such row exists.
    /// </summary>
    public static Boolean Delete(NorlaVio_Pref norlavio_pref)
    {
      Int32 rowAffected = 0;
      using (IDbConnection connection = DataConnection.Connection())
      {
        string commandText = "DELETE FROM " + NorlaVio_Prefs._tableName + " WHERE " + NorlaVio_Prefs._ID + "=@ID";
        IDbCommand command = DataConnection.Command(connection, commandText);
        DataAccessObject.AddParameter(command, "ID", norlavio_pref.ID);
        connection.Open();
        rowAffected = command.ExecuteNonQuery();        
      }
      return (rowAffected > 0);
    }

    /// <summary>
    /// Builds one object from the reader's current row. Callers must already have called Read and
    /// got true.
    /// </summary>
    private static NorlaVio_Pref ToObject(IDataReader reader)
    {
      NorlaVio_Pref norlavio_pref = new NorlaVio_Pref();
      // ID must never be null. DBNull.ToString() gives an empty string, and Int32.Parse throws
      // FormatException on an empty string.
      norlavio_pref.ID = Int32.Parse(reader[NorlaVio_Prefs._ID].ToString());

      // Each null column is skipped, so the property keeps whatever value the constructor gave it
      // rather than being set to null.
      if (reader[NorlaVio_Prefs._TradingAs] != System.DBNull.Value)
        norlavio_pref.TradingAs = (reader[NorlaVio_Prefs._TradingAs].ToString());

      // Boolean.Parse accepts only the text "True" or "False", which is what a bool value's
      // ToString produces. A column that came back as the number 1 would give "1" and throw.
      if (reader[NorlaVio_Prefs._AutoEdit] != System.DBNull.Value)
        norlavio_pref.AutoEdit = Boolean.Parse(reader[NorlaVio_Prefs._AutoEdit].ToString());

      if (reader[NorlaVio_Prefs._AutoConfirm] != System.DBNull.Value)
        norlavio_pref.AutoConfirm = Boolean.Parse(reader[NorlaVio_Prefs._AutoConfirm].ToString());
      if (reader[NorlaVio_Prefs._CloseAfterSaving] != System.DBNull.Value)
        norlavio_pref.CloseAfterSaving = Boolean.Parse(reader[NorlaVio_Prefs._CloseAfterSaving].ToString());

      if (reader[NorlaVio_Prefs._AutoEmail] != System.DBNull.Value)
        norlavio_pref.AutoEmail = Boolean.Parse(reader[NorlaVio_Prefs._AutoEmail].ToString());

      if (reader[NorlaVio_Prefs._EnforceQA] != System.DBNull.Value)
        norlavio_pref.EnforceQA = Boolean.Parse(reader[NorlaVio_Prefs._EnforceQA].ToString());

      if (reader[NorlaVio_Prefs._SimpleJob] != System.DBNull.Value)
        norlavio_pref.SimpleJob = Boolean.Parse(reader[NorlaVio_Prefs._SimpleJob].ToString());

      if (reader[NorlaVio_Prefs._AppLaunch] != System.DBNull.Value)
        norlavio_pref.AppLaunch = Boolean.Parse(reader[NorlaVio_Prefs._AppLaunch].ToString());

      if (reader[NorlaVio_Prefs._ShowTips] != System.DBNull.Value)
        norlavio_pref.ShowTips = Boolean.Parse(reader[NorlaVio_Prefs._ShowTips].ToString());

      if (reader[NorlaVio_Prefs._StartJobs] != System.DBNull.Value)
        norlavio_pref.StartJobs = Boolean.Parse(reader[NorlaVio_Prefs._StartJobs].ToString());

      if (reader[NorlaVio_Prefs._StartDiary] != System.DBNull.Value)
        norlavio_pref.StartDiary = Boolean.Parse(reader[NorlaVio_Prefs._StartDiary].ToString());

      if (reader[NorlaVio_Prefs._SaveLayouts] != System.DBNull.Value)
        norlavio_pref.SaveLayouts = Boolean.Parse(reader[NorlaVio_Prefs._SaveLayouts].ToString());

      if (reader[NorlaVio_Prefs._UserLayouts] != System.DBNull.Value)
        norlavio_pref.UserLayouts = Boolean.Parse(reader[NorlaVio_Prefs._UserLayouts].ToString());

      // The decimal goes through ToString and Decimal.Parse under the same current culture, so
      // 0.15 becomes "0.15", or "0,15" where a comma is the decimal mark, and parses back to 0.15.
      if (reader[NorlaVio_Prefs._GSTRate] != System.DBNull.Value)
        norlavio_pref.GSTRate = Decimal.Parse(reader[NorlaVio_Prefs._GSTRate].ToString());

      if (reader[NorlaVio_Prefs._ManagerRpt] != System.DBNull.Value)
        norlavio_pref.ManagerRpt = Boolean.Parse(reader[NorlaVio_Prefs._ManagerRpt].ToString());

      // MgrRptFreq must read as whole-number text; a stored 7 becomes "7" and parses to 7, while a
      // fractional value would throw.
      if (reader[NorlaVio_Prefs._MgrRptFreq] != System.DBNull.Value)
        norlavio_pref.MgrRptFreq = Int32.Parse(reader[NorlaVio_Prefs._MgrRptFreq].ToString());

      // The text columns are copied as strings with no parsing, so any stored value is accepted as
      // it is.
      if (reader[NorlaVio_Prefs._DestFax] != System.DBNull.Value)
        norlavio_pref.DestFax = (reader[NorlaVio_Prefs._DestFax].ToString());

      if (reader[NorlaVio_Prefs._DestEmail] != System.DBNull.Value)
        norlavio_pref.DestEmail = (reader[NorlaVio_Prefs._DestEmail].ToString());

      if (reader[NorlaVio_Prefs._RptPath] != System.DBNull.Value)
        norlavio_pref.RptPath = (reader[NorlaVio_Prefs._RptPath].ToString());

      if (reader[NorlaVio_Prefs._BackupPath] != System.DBNull.Value)
        norlavio_pref.BackupPath = (reader[NorlaVio_Prefs._BackupPath].ToString());

      if (reader[NorlaVio_Prefs._MDFPath] != System.DBNull.Value)
        norlavio_pref.MDFPath = (reader[NorlaVio_Prefs._MDFPath].ToString());

      // SQLExpress follows the same Boolean.Parse rule as the other flag columns.
      if (reader[NorlaVio_Prefs._SQLExpress] != System.DBNull.Value)
        norlavio_pref.SQLExpress = Boolean.Parse(reader[NorlaVio_Prefs._SQLExpress].ToString());

      return norlavio_pref;
    }

    /// <summary>
    /// Returns the same instance unchanged. Every read passes through here, SelectById directly and
    /// the list reads through LoadObjects, so any extra loading added here would apply to all of
    /// them.
    /// </summary>
    private static NorlaVio_Pref LoadObject(NorlaVio_Pref norlavio_pref)
    {
      return norlavio_pref;
    }

    /// <summary>
    /// Builds a new list holding the same instances in the same order, each passed through
    /// LoadObject. An empty input gives an empty list.
    /// </summary>
    private static List<NorlaVio_Pref> LoadObjects(List<NorlaVio_Pref> norlavio_prefs)
    {
      List<NorlaVio_Pref> norlavio_prefsLoad = new List<NorlaVio_Pref>();
      foreach (NorlaVio_Pref norlavio_pref in norlavio_prefs)
      {
        norlavio_prefsLoad.Add(NorlaVio_Prefs.LoadObject(norlavio_pref));
      }
      return norlavio_prefsLoad;
    }
  }
}
