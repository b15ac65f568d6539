/*
 * Reads and writes rows of the NorlaVio_Sys table as BusinessEntities.NorlaVio_Sy objects, using
 * the DataConnection and AddParameter helpers. Each query method builds its SQL text from the
 * static column-name fields or from enum names and binds values as parameters. It opens the
 * connection only just before executing and turns each row into an entity with ToObject. Select
 * results then pass through LoadObjects or LoadObject, which return the same entities unchanged.
 * Insert gets the database-assigned key back through an output parameter, while Update and Delete
 * find the row by the entity's ID alone.
 */
using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities.Constants;

/// <summary>
/// Data Access Layer for NorlaVio_Sy
/// </summary>

namespace NorlaVio.DataAccessLayer
{
/// <summary>
/// Maps the single system-settings row to and from the NorlaVio_Sy entity. Every method opens its
/// own connection and disposes it before returning, so no connection is held between calls.
/// </summary>
public class NorlaVio_Sys : DataAccessObject
{
#region Variables

/// <summary>
/// _tableName and the column-name fields below are used both to build SQL text and to index reader
/// columns in ToObject, so a renamed column needs changing here once and both uses follow.
/// </summary>
private static string _tableName = "NorlaVio_Sys";
    /// <summary>
    /// ID is the key that SelectById, Update and Delete filter on; Insert leaves it out of its
    /// column list so the database assigns it.
    /// </summary>
    private static string _ID = "ID";
    private static string _SystemName = "SystemName";
    private static string _Company = "Company";
    private static string _TradingAs = "TradingAs";
    private static string _ABN = "ABN";
    private static string _CustomerName = "CustomerName";
    private static string _Address1 = "Address1";
    private static string _Address2 = "Address2";
    private static string _Suburb = "Suburb";
    private static string _State = "State";
    private static string _PostCode = "PostCode";
    private static string _WorkPhone = "WorkPhone";
    private static string _Fax = "Fax";
    private static string _Email = "Email";
    private static string _RegoNum = "RegoNum";
    private static string _KeyCode = "KeyCode";
    private static string _Version = "Version";
    private static string _DemoDate = "DemoDate";
    private static string _UpdateURL = "UpdateURL";
    private static string _ClientLogo = "ClientLogo";
    private static string _CurrentLogins = "CurrentLogins";

    #endregion

    #region Select Methods

    /// <summary>
    /// Select all records from the NorlaVio_Sys table
    /// </summary>
    /// <returns>List<NorlaVio_Sy></returns>
    public static List<BusinessEntities.NorlaVio_Sy> SelectAll()
    {
        List<BusinessEntities.NorlaVio_Sy> norlavio_sys = new List<BusinessEntities.NorlaVio_Sy>();

        using (IDbConnection connection = DataConnection.Connection())
        {
        // There is no WHERE clause, so every row is returned in whatever order the database
        // yields; an empty table gives an empty list, not null.
        string commandText = "SELECT * FROM " + _tableName;
        IDbCommand command = DataConnection.Command(connection, commandText);
        // The connection is opened only after the command is built, and the reader is consumed
        // entirely inside the using block because it needs the open connection.
        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
                norlavio_sys.Add(ToObject(reader));
        }
        }
        // LoadObjects runs after the using block has disposed the connection, so any per-entity
        // loading added there would need its own connection.
        return LoadObjects(norlavio_sys);
    }  

    /// <summary>
    /// Select record from the NorlaVio_Sys table where ID = @ID 
    /// </summary>
    /// <param name="id"></param>
    /// <returns>NorlaVio_Sy</returns>
    public static BusinessEntities.NorlaVio_Sy SelectById(int id) 
    {
        // Starts from a fresh entity so that, when no row matches, the ID check below sees
        // whatever ID a new NorlaVio_Sy holds.
        BusinessEntities.NorlaVio_Sy norlavio_sy = new BusinessEntities.NorlaVio_Sy();
        using (IDbConnection connection = DataConnection.Connection())
        {
            string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
            IDbCommand command = DataConnection.Command(connection, commandText);

            AddParameter(command, "ID", id);

            connection.Open();
            IDataReader reader = command.ExecuteReader();
            // The loop assigns rather than adds, so if several rows shared this ID the last one
            // read would be the one returned.
            while (reader.Read())
            {
                norlavio_sy = ToObject(reader);
            }
        }
        // A positive ID is the only sign that a row was read. Example: SelectById(7) with no
        // matching row leaves the fresh entity as it was, and unless its default ID is above zero
        // the caller gets null. A stored row whose ID is zero or negative is also reported as
        // null.
        if (norlavio_sy.ID > 0)
        {
            return LoadObject(norlavio_sy);
        }
        else
        {
            return null;
        }
    }
 
    /// <summary>
    /// Select records from the NorlaVio_Sys table with the specified field name and value
    /// </summary>
    /// <param name="fieldName">FieldName</param>
    /// <param name="value">Value</param>
    /// <returns>List<NorlaVio_Sy></returns>
    public static List<BusinessEntities.NorlaVio_Sy> SelectBy(BusinessEntities.Constants.NorlaVio_SyFields fieldName, object value)
    {
        // Like every list-returning select here, this returns an empty list, never null, when
        // nothing matches.
        List<BusinessEntities.NorlaVio_Sy> norlavio_sys = new List<BusinessEntities.NorlaVio_Sy>();

        using (IDbConnection connection = DataConnection.Connection())
        {
        // The enum member's name becomes the column name in the SQL text. Each NorlaVio_SyFields
        // member must therefore match a column of this table exactly. Only the value is sent as a
        // parameter.
        string commandText = "SELECT * FROM " + _tableName 
                                                + " WHERE " + fieldName.ToString() + " = @value";
        IDbCommand command = DataConnection.Command(connection, commandText);

            // Only the value is parameterised. Under standard SQL null rules '= @value' is never
            // true for a NULL column, so rows with a null in fieldName are not returned by this
            // overload.
            AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
                norlavio_sys.Add(ToObject(reader));
        }
        }
        return LoadObjects(norlavio_sys);
    }

    /// <summary>
    /// Select records from the NorlaVio_Sys table with the specified field name (and operator) and value
    /// </summary>
    /// <param name="fieldName">FieldName</param>
    /// <param name="operatorType">Operator</param>
    /// <param name="value">Value</param>
    /// <returns>List<NorlaVio_Sy></returns>
    public static List<BusinessEntities.NorlaVio_Sy> SelectBy(BusinessEntities.Constants.NorlaVio_SyFields fieldName, string operatorType, object value)
    {
        List<BusinessEntities.NorlaVio_Sy> norlaviosys = new List<BusinessEntities.NorlaVio_Sy>();

        using (IDbConnection connection = DataConnection.Connection())
        {
        // operatorType is placed verbatim between the column name and the parameter, so it must be
        // a complete SQL comparison operator. Example: a fieldName named Version with operator
        // "<>" produces "SELECT * FROM NorlaVio_Sys WHERE Version <> @value".
        string commandText = "SELECT * FROM " + _tableName
                                                + " WHERE " + fieldName.ToString() + " " + operatorType + " @value";
        IDbCommand command = DataConnection.Command(connection, commandText);

            // The operator and the field name travel as SQL text; only the compared value is bound
            // as a parameter.
            AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
                norlaviosys.Add(ToObject(reader));
        }
        }
        return LoadObjects(norlaviosys);
    }

    /// <summary>
    /// Select records from the NorlaVio_Sys table with the specified fieldname, value and orderBy
    /// </summary>
    /// <param name="fieldName">FieldName</param>
    /// <param name="value">Value</param>
    /// <param name="sortField">Sort Field</param>
    /// <returns>List<NorlaVio_Sy></returns>
    public static List<BusinessEntities.NorlaVio_Sy> SelectBy(BusinessEntities.Constants.NorlaVio_SyFields fieldName, object value, BusinessEntities.Constants.NorlaVio_SyFields sortField)
    {
        List<BusinessEntities.NorlaVio_Sy> norlavio_sys = new List<BusinessEntities.NorlaVio_Sy>();

        using (IDbConnection connection = DataConnection.Connection())
        {
        // ORDER BY takes sortField's enum name with no direction, so rows come back ascending by
        // that column; sortField can differ from fieldName.
        string commandText = "SELECT * FROM " + _tableName
                                                + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
        IDbCommand command = DataConnection.Command(connection, commandText);

        AddParameter(command, "@value", value);
            
        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
                norlavio_sys.Add(ToObject(reader));
        }
        }
        return LoadObjects(norlavio_sys);
    }

    /// <summary>
    /// Select records from the NorlaVio_Sys table with the specified fieldname, value and orderBy
    /// </summary>
    /// <param name="fieldName">FieldName</param>
    /// <param name="operatorType">Operator</param>
    /// <param name="value">Value</param>
    /// <param name="sortField">Sort Field</param>
    /// <returns>List<NorlaVio_Sy></returns>
    public static List<BusinessEntities.NorlaVio_Sy> SelectBy(BusinessEntities.Constants.NorlaVio_SyFields fieldName, string operatorType, object value, BusinessEntities.Constants.NorlaVio_SyFields sortField)
    {
        List<BusinessEntities.NorlaVio_Sy> norlaviosys = new List<BusinessEntities.NorlaVio_Sy>();

        using (IDbConnection connection = DataConnection.Connection())
        {
        // Combines the operator placement of the three-argument overload with the ascending ORDER
        // BY of the sort overload. Example: operator "LIKE" with value "A%" returns rows whose
        // fieldName column starts with A, ascending by the sort column.
        string commandText = "SELECT * FROM " + _tableName
                                                + " WHERE " + fieldName.ToString() + " " + operatorType + " @value ORDER BY " + sortField.ToString();
        IDbCommand command = DataConnection.Command(connection, commandText);

            AddParameter(command, "@value", value);

        connection.Open();
        IDataReader reader = command.ExecuteReader();
        while (reader.Read())
        {
                norlaviosys.Add(ToObject(reader));
        }
        }
        return LoadObjects(norlaviosys);
    }
    #endregion
#region Insert, Update, Delete Methods

    /// <summary>
    /// Insert a record into the NorlaVio_Sys table
    /// </summary>
    /// <param name="norlavio_sy">NorlaVio_Sy</param>
    /// <returns></returns>
    public static bool Insert (ref BusinessEntities.NorlaVio_Sy norlavio_sy)
    {
    // If ExecuteNonQuery throws, the exception propagates; false is returned only when the
    // statement ran but reported zero rows.
    int rowsAffected = 0;
    
    using (IDbConnection connection = DataConnection.Connection())
    {
        // ID is not in the column list. SCOPE_IDENTITY(), a SQL Server function, yields the
        // identity value generated by this INSERT in the same scope, and the batch copies it into
        // the @ID output parameter. The twenty column names and the twenty VALUES placeholders
        // must stay in the same order.
        string commandText = "INSERT INTO "  + _tableName + " (" + _SystemName + ", " 
                                                                                  + _Company + ", " 
                                                                                  + _TradingAs + ", " 
                                                                                  + _ABN + ", " 
                                                                                  + _CustomerName + ", " 
                                                                                  + _Address1 + ", " 
                                                                                  + _Address2 + ", " 
                                                                                  + _Suburb + ", " 
                                                                                  + _State + ", " 
                                                                                  + _PostCode + ", " 
                                                                                  + _WorkPhone + ", " 
                                                                                  + _Fax + ", " 
                                                                                  + _Email + ", " 
                                                                                  + _RegoNum + ", " 
                                                                                  + _KeyCode + ", " 
                                                                                  + _Version + ", " 
                                                                                  + _DemoDate + ", " 
                                                                                  + _UpdateURL + ", " 
                                                                                  + _ClientLogo + ", " 
                                                                                  + _CurrentLogins + ")"
                                                                                  + " VALUES (@SystemName, @Company, @TradingAs, @ABN, @CustomerName, @Address1, @Address2, @Suburb, @State, @PostCode, @WorkPhone, @Fax, @Email, @RegoNum, @KeyCode, @Version, @DemoDate, @UpdateURL, @ClientLogo, @CurrentLogins)"
                                                                                  + " SET @ID = SCOPE_IDENTITY();";
        IDbCommand command = DataConnection.Command(connection, commandText);

        AddParameter(command, "SystemName", norlavio_sy.SystemName);
        AddParameter(command, "Company", norlavio_sy.Company);
        AddParameter(command, "TradingAs", norlavio_sy.TradingAs);
        AddParameter(command, "ABN", norlavio_sy.ABN);
        AddParameter(command, "CustomerName", norlavio_sy.CustomerName);
        AddParameter(command, "Address1", norlavio_sy.Address1);
        AddParameter(command, "Address2", norlavio_sy.Address2);
        AddParameter(command, "Suburb", norlavio_sy.Suburb);
        AddParameter(command, "State", norlavio_sy.State);
        AddParameter(command, "PostCode", norlavio_sy.PostCode);
        AddParameter(command, "WorkPhone", norlavio_sy.WorkPhone);
        AddParameter(command, "Fax", norlavio_sy.Fax);
        AddParameter(command, "Email", norlavio_sy.Email);
        AddParameter(command, "RegoNum", norlavio_sy.RegoNum);
        AddParameter(command, "KeyCode", norlavio_sy.KeyCode);
        AddParameter(command, "Version", norlavio_sy.Version);
        AddParameter(command, "DemoDate", norlavio_sy.DemoDate);
        AddParameter(command, "UpdateURL", norlavio_sy.UpdateURL);
        AddParameter(command, "ClientLogo", norlavio_sy.ClientLogo);
        AddParameter(command, "CurrentLogins", norlavio_sy.CurrentLogins);

        // Registered as an output parameter with no input value, then fetched back from the
        // command's parameter collection so its Value can be read after execution.
        AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
        IDataParameter outputID = (IDataParameter)command.Parameters["ID"];

        connection.Open();
        // The row count comes from the INSERT; the SET assignment in the same batch does not add
        // to it.
        rowsAffected = command.ExecuteNonQuery();

        // Read only after ExecuteNonQuery and still inside the using block; the (int) cast throws
        // if the output came back as DBNull. The new key is written onto the entity passed in.
        // Example: an entity with ID 0 leaves with ID 12 if the database assigned 12.
        norlavio_sy.ID = (int)outputID.Value;
    }
    return (rowsAffected > 0);
     }

    /// <summary>
    /// Update a record in the NorlaVio_Sys table
    /// </summary>
    /// <param name="norlavio_sy">NorlaVio_Sy</param>
    /// <returns></returns>
    public static bool Update(BusinessEntities.NorlaVio_Sy norlavio_sy)
    {
        int rowsAffected = 0;

        using (IDbConnection connection = DataConnection.Connection())
        {
            // Every listed column is overwritten with whatever the entity holds, including
            // properties the caller never set, so the entity should be fully loaded first. ID
            // itself is never changed; it only selects the row.
            string commandText = "UPDATE " + _tableName + " SET " + _SystemName + "=@SystemName, " 
                                                                  + _Company + "=@Company, " 
                                                                  + _TradingAs + "=@TradingAs, " 
                                                                  + _ABN + "=@ABN, " 
                                                                  + _CustomerName + "=@CustomerName, " 
                                                                  + _Address1 + "=@Address1, " 
                                                                  + _Address2 + "=@Address2, " 
                                                                  + _Suburb + "=@Suburb, " 
                                                                  + _State + "=@State, " 
                                                                  + _PostCode + "=@PostCode, " 
                                                                  + _WorkPhone + "=@WorkPhone, " 
                                                                  + _Fax + "=@Fax, " 
                                                                  + _Email + "=@Email, " 
                                                                  + _RegoNum + "=@RegoNum, " 
                                                                  + _KeyCode + "=@KeyCode, " 
                                                                  + _Version + "=@Version, " 
                                                                  + _DemoDate + "=@DemoDate, " 
                                                                  + _ClientLogo + "=@ClientLogo, " 
                                                                  + _UpdateURL + "=@UpdateURL, " 
                                                                  + _CurrentLogins + "=@CurrentLogins "
                                                                  + " WHERE " + _ID + "=@ID";
            IDbCommand command = DataConnection.Command(connection, commandText);

            // ID binds the WHERE clause; the remaining parameters feed the SET list.
            AddParameter(command, "ID", norlavio_sy.ID);
            AddParameter(command, "SystemName", norlavio_sy.SystemName);
            AddParameter(command, "Company", norlavio_sy.Company);
            AddParameter(command, "TradingAs", norlavio_sy.TradingAs);
            AddParameter(command, "ABN", norlavio_sy.ABN);
            AddParameter(command, "CustomerName", norlavio_sy.CustomerName);
            AddParameter(command, "Address1", norlavio_sy.Address1);
            AddParameter(command, "Address2", norlavio_sy.Address2);
            AddParameter(command, "Suburb", norlavio_sy.Suburb);
            AddParameter(command, "State", norlavio_sy.State);
            AddParameter(command, "PostCode", norlavio_sy.PostCode);
            AddParameter(command, "WorkPhone", norlavio_sy.WorkPhone);
            AddParameter(command, "Fax", norlavio_sy.Fax);
            AddParameter(command, "Email", norlavio_sy.Email);
            AddParameter(command, "RegoNum", norlavio_sy.RegoNum);
            AddParameter(command, "KeyCode", norlavio_sy.KeyCode);
            AddParameter(command, "Version", norlavio_sy.Version);
            AddParameter(command, "DemoDate", norlavio_sy.DemoDate);
            AddParameter(command, "UpdateURL", norlavio_sy.UpdateURL);
            AddParameter(command, "ClientLogo", norlavio_sy.ClientLogo);
            AddParameter(command, "CurrentLogins", norlavio_sy.CurrentLogins);
            
            connection.Open();
            // True when at least one row had this ID; an entity whose ID matches no row gives
            // false without raising an error.
            rowsAffected = command.ExecuteNonQuery();
        }
        return (rowsAffected > 0);
    }

    /// <summary>
    /// Delete a record from the NorlaVio_Sys table by NorlaVio_Sy object
    /// </summary>
    /// <param name="norlavio_sy">NorlaVio_Sy</param>
    /// <returns></returns>
    public static bool Delete(BusinessEntities.NorlaVio_Sy norlavio_sy)
    {
      int rowsAffected = 0;

      using (IDbConnection connection = DataConnection.Connection())
      {
        // Only the entity's ID is used and all other properties are ignored, so an entity carrying
        // just the right ID is enough to delete the row.
        string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
        IDbCommand command = DataConnection.Command(connection, commandText);

        AddParameter(command, "ID", norlavio_sy.ID);

        connection.Open();
        rowsAffected = command.ExecuteNonQuery();
      }
      // False means no row had that ID.
      return (rowsAffected > 0);
    }
    #endregion

    #region Private Methods

    /// <summary>
    /// From a Data Reader, return a NorlaVio_Sy object
    /// </summary>
    /// <param name="reader">Data Reader</param>
    /// <returns></returns>
    private static BusinessEntities.NorlaVio_Sy ToObject(IDataReader reader)
    {
        BusinessEntities.NorlaVio_Sy norlavio_sy = new BusinessEntities.NorlaVio_Sy();
        // ID goes through ToString and int.Parse, so the column must hold a non-null integer; a
        // DBNull would become an empty string and int.Parse would throw.
        norlavio_sy.ID = (int.Parse(reader[_ID].ToString()));
        // For each nullable column the property is set only when the value is not DBNull;
        // otherwise it keeps whatever a new NorlaVio_Sy starts with.
        if (reader[_SystemName] != DBNull.Value) { norlavio_sy.SystemName = (reader[_SystemName].ToString()); }
        if (reader[_Company] != DBNull.Value) { norlavio_sy.Company = (reader[_Company].ToString()); }
        if (reader[_TradingAs] != DBNull.Value) { norlavio_sy.TradingAs = (reader[_TradingAs].ToString()); }
        if (reader[_ABN] != DBNull.Value) { norlavio_sy.ABN = (reader[_ABN].ToString()); }
        if (reader[_CustomerName] != DBNull.Value) { norlavio_sy.CustomerName = (reader[_CustomerName].ToString()); }
        if (reader[_Address1] != DBNull.Value) { norlavio_sy.Address1 = (reader[_Address1].ToString()); }
        if (reader[_Address2] != DBNull.Value) { norlavio_sy.Address2 = (reader[_Address2].ToString()); }
        if (reader[_Suburb] != DBNull.Value) { norlavio_sy.Suburb = (reader[_Suburb].ToString()); }
        if (reader[_State] != DBNull.Value) { norlavio_sy.State = (reader[_State].ToString()); }
        if (reader[_PostCode] != DBNull.Value) { norlavio_sy.PostCode = (reader[_PostCode].ToString()); }
        if (reader[_WorkPhone] != DBNull.Value) { norlavio_sy.WorkPhone = (reader[_WorkPhone].ToString()); }
        if (reader[_Fax] != DBNull.Value) { norlavio_sy.Fax = (reader[_Fax].ToString()); }
        if (reader[_Email] != DBNull.Value) { norlavio_sy.Email = (reader[_Email].ToString()); }
        if (reader[_RegoNum] != DBNull.Value) { norlavio_sy.RegoNum = (reader[_RegoNum].ToString()); }
        if (reader[_KeyCode] != DBNull.Value) { norlavio_sy.KeyCode = (reader[_KeyCode].ToString()); }
        if (reader[_Version] != DBNull.Value) { norlavio_sy.Version = (reader[_Version].ToString()); }
        // DemoDate makes a round trip through text: the stored value is turned into a string and
        // parsed back with DateTime.Parse, and both steps follow the current culture's date
        // format.
        if (reader[_DemoDate] != DBNull.Value) { norlavio_sy.DemoDate = (DateTime.Parse(reader[_DemoDate].ToString())); }
        if (reader[_UpdateURL] != DBNull.Value) { norlavio_sy.UpdateURL = (reader[_UpdateURL].ToString()); }
        // CurrentLogins likewise goes through its string form, so a stored value outside the int
        // range would make int.Parse throw.
        if (reader[_CurrentLogins] != DBNull.Value) { norlavio_sy.CurrentLogins = (int.Parse(reader[_CurrentLogins].ToString())); }
        // The column must come back as a byte array for the cast to succeed; byteArrayToImage
        // converts those bytes into the entity's logo. A null column sets ClientLogo to null
        // explicitly instead of leaving the entity's default.
        if (reader[_ClientLogo] != DBNull.Value)
        {
            norlavio_sy.ClientLogo = byteArrayToImage((byte[])reader[_ClientLogo]);
        }
        else
        {
            norlavio_sy.ClientLogo = null;
        }

        return norlavio_sy;
    }

    /// <summary>
    /// When required, populate any child objects (e.g. if table has foreign key relationships)
    /// </summary>
    /// <param name="norlavio_sy">NorlaVio_Sy</param>
    /// <returns></returns>
    private static BusinessEntities.NorlaVio_Sy LoadObject(BusinessEntities.NorlaVio_Sy norlavio_sy)
    {
        // Returns the entity it was given, unchanged. Every select result passes through here,
        // directly from SelectById or via LoadObjects for lists.
        return norlavio_sy;
    }

    private static List<BusinessEntities.NorlaVio_Sy> LoadObjects(List<BusinessEntities.NorlaVio_Sy> norlavio_sys)
    {
        // Builds a new list in the same order as the input, passing each entity through
        // LoadObject; an empty input gives an empty list.
        List<BusinessEntities.NorlaVio_Sy> items = new List<BusinessEntities.NorlaVio_Sy>();
        
        foreach (BusinessEntities.NorlaVio_Sy norlavio_sy in norlavio_sys)
        {
            items.Add(LoadObject(norlavio_sy));
        }

        return items;
    }
    #endregion
}
}
