using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Holds no state apart from the static name strings, and each call owns its own connection, so
    /// calls do not depend on one another.
    /// </summary>
    public class ToDoLists : DataAccessObject
    {
        private static string _tableName = "ToDoList";
        private static string _ID = "ID";
        private static string _ItemName = "ItemName";
        private static string _DueDate = "DueDate";
        private static string _PromptDate = "PromptDate";
        private static string _Description = "Description";
        private static string _StatusID = "StatusID";
        private static string _Active = "Active";
        private static string _Priority = "Priority";
        private static string _AssetID = "AssetID";
        private static string _CustomerID = "CustomerID";
        private static string _DocID = "DocID";
        private static string _EmpID = "EmpID";
        private static string _ProjectID = "ProjectID";
        private static string _JobID = "JobID";
        private static string _StockID = "StockID";

        public static List<ToDoList> SelectAll()
        {
            // Filled in reader order; with no ORDER BY that order is whatever the database
            // returns.
            var items = new List<ToDoList>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sql);
                // Opened after the command is built. The using block disposes the connection on
                // exit, so every row is read before it closes.
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }
            // Returns a new list of the same references; an empty table gives an empty list.
            return LoadObjects(items);
        }

		   public static ToDoList SelectById( int id)
            {
                // Stays as this fresh instance when no row is returned, which the ID test below
                // relies on.
                ToDoList item = new ToDoList();
                using (IDbConnection connection = DataConnection.Connection())
                {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				
                    IDbCommand cmd = DataConnection.Command(connection, sql);
					// The id value is bound as a parameter; only the table and column names are
					// formatted into the text.
					AddParameter(cmd, "ID", id);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    // If more than one row matched, the last row read would win. The WHERE on ID
                    // limits this to at most one row when ID is the key.
                    while (reader.Read())
                    {
                        item = ToObject(reader);
                    }
                }
				 // A positive ID means a row was read. For example, SelectById(12) with no row 12
				 // leaves item as the new instance and returns null.
				 if (item.ID > 0) 	{ return LoadObject(item);   } else { return null; }
            }

		    /// <summary>
		    /// Equality filter on one column whose name is taken from the enum member's name.
		    /// </summary>
		    public static List<ToDoList> SelectBy(Constants.ToDoListFields fieldName, object value)
            {
                var items = new List<ToDoList>();
                using (IDbConnection connection = DataConnection.Connection())
                {
                    string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    AddParameter(cmd, "@value", value);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    while (reader.Read())
                    {
                        items.Add(ToObject(reader));
                    }
                }
                return LoadObjects(items);
            }
		
			
			public static List<ToDoList> SelectBy(Constants.ToDoListFields fieldName, string operatorType, object value)
            {
                // The operator passes through CheckOperator before it is placed in the text.
                var items = new List<ToDoList>();
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // operatorType is inserted verbatim between the column and the parameter, so
                    // it must be a valid SQL comparison such as "=", "<" or "LIKE".
                    string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    AddParameter(cmd, "@value", value);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    while (reader.Read())
                    {
                        items.Add(ToObject(reader));
                    }
                }
                return LoadObjects(items);
            }
			
			/// <summary>
			/// Two conditions, each with its own operator, always joined by AND.
			/// </summary>
			public static List<ToDoList> SelectBy(Constants.ToDoListFields fieldName1, string operatorType1, object value1, Constants.ToDoListFields fieldName2, string operatorType2, object value2)
            {
                var items = new List<ToDoList>();
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // For example, ("DueDate", "<", d1, "Active", "=", true) in enum form gives
                    // "WHERE DueDate < @value1 AND Active = @value2".
                    string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " 
					+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    AddParameter(cmd, "@value1", value1);
					AddParameter(cmd, "@value2", value2);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    while (reader.Read())
                    {
                        items.Add(ToObject(reader));
                    }
                }
                return LoadObjects(items);
            }
			
			public static List<ToDoList> SelectBy(Constants.ToDoListFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.ToDoListFields fieldName2, string operatorType2, object value2)
            {
                var items = new List<ToDoList>();
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // joinOperand is inserted verbatim and is expected to be AND or OR. Mixed
                    // operands follow SQL precedence, where AND binds tighter than OR, because no
                    // parentheses are added.
                    string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " 
					+ joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    // Each value is bound to its own numbered parameter, matching the placeholders
                    // in the text.
                    AddParameter(cmd, "@value1", value1);
					AddParameter(cmd, "@value2", value2);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    while (reader.Read())
                    {
                        items.Add(ToObject(reader));
                    }
                }
                return LoadObjects(items);
            }

			public static List<ToDoList> SelectBy(Constants.ToDoListFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.ToDoListFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.ToDoListFields fieldName3, string operatorType3, object value3)
            {
                var items = new List<ToDoList>();
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // With two join operands and no parentheses, "a OR b AND c" is evaluated as "a
                    // OR (b AND c)".
                    string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " 
					+ joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    // Three parameters for three placeholders; a missing one would leave a
                    // placeholder without a value.
                    AddParameter(cmd, "@value1", value1);
					AddParameter(cmd, "@value2", value2);
					AddParameter(cmd, "@value3", value3);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    while (reader.Read())
                    {
                        items.Add(ToObject(reader));
                    }
                }
                return LoadObjects(items);
            }
			
			public static List<ToDoList> SelectBy(Constants.ToDoListFields fieldName, object value, Constants.ToDoListFields sortField)
            {
                // The list keeps the sorted order because LoadObjects copies items in sequence.
                var items = new List<ToDoList>();
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // The sort column comes from the enum name and ascending order is the database
                    // default.
                    string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    AddParameter(cmd, "@value", value);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    while (reader.Read())
                    {
                        items.Add(ToObject(reader));
                    }
                }
                return LoadObjects(items);
            }
			
			public static List<ToDoList> SelectBy(Constants.ToDoListFields fieldName, string operatorType, object value, Constants.ToDoListFields sortField)
            {
                var items = new List<ToDoList>();
                using (IDbConnection connection = DataConnection.Connection())
                {
                    string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" 
					+ " ORDER BY " + sortField.ToString();
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    AddParameter(cmd, "@value", value);
                    connection.Open();
                    IDataReader reader = cmd.ExecuteReader();
                    while (reader.Read())
                    {
                        items.Add(ToObject(reader));
                    }
                }
                return LoadObjects(items);
            }

		   public static bool Insert(ref ToDoList todolist)
            {
                // Holds the affected-row count; an exception from the command propagates instead
                // of giving false.
                int result = 0;
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // The insert and the identity read run as one batch on one command, so
                    // SCOPE_IDENTITY returns the key generated by this insert and not one produced
                    // by a trigger or another session.
                    string sql = "INSERT INTO " + _tableName + " (" + _ItemName + ", " + _DueDate + ", " + _PromptDate + ", " + _Description + ", " + _StatusID + ", " + _Active + ", " + _Priority + ", " + _AssetID + ", " + _CustomerID + ", " + _DocID + ", " + _EmpID + ", " + _ProjectID + ", " + _JobID + ", " + _StockID + ") VALUES (@ItemName, @DueDate, @PromptDate, @Description, @StatusID, @Active, @Priority, @AssetID, @CustomerID, @DocID, @EmpID, @ProjectID, @JobID, @StockID) SET @ID = SCOPE_IDENTITY();";
                    IDbCommand cmd = DataConnection.Command(connection, sql);
					
                    // Each parameter name matches an @ placeholder in the VALUES list, and every
                    // data column is written, including ones whose properties hold defaults.
                    AddParameter(cmd, "ItemName", todolist.ItemName);
					AddParameter(cmd, "DueDate", todolist.DueDate);
					AddParameter(cmd, "PromptDate", todolist.PromptDate);
					AddParameter(cmd, "Description", todolist.Description);
					AddParameter(cmd, "StatusID", todolist.StatusID);
					AddParameter(cmd, "Active", todolist.Active);
					AddParameter(cmd, "Priority", todolist.Priority);
					AddParameter(cmd, "AssetID", todolist.AssetID);
					AddParameter(cmd, "CustomerID", todolist.CustomerID);
					AddParameter(cmd, "DocID", todolist.DocID);
					AddParameter(cmd, "EmpID", todolist.EmpID);
					AddParameter(cmd, "ProjectID", todolist.ProjectID);
					AddParameter(cmd, "JobID", todolist.JobID);
					AddParameter(cmd, "StockID", todolist.StockID);
					// Declared as an Int32 output with no input value, so it carries only the key
					// back.
					AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
					// Keeps a handle to the ID parameter so its value can be read after execution.
					IDataParameter isql = (IDataParameter)cmd.Parameters["ID"];
                    connection.Open();
					result = cmd.ExecuteNonQuery();
					// The output parameter is read only after ExecuteNonQuery returns. Before that
					// its value is not set, so this cast must stay after the execute. The new key
					// is written back into the caller's object through the ref argument.
					todolist.ID = (int)isql.Value;
                }
                // ExecuteNonQuery returns the count of affected rows, so one inserted row gives
                // true.
                return result > 0;
            }
		   public static bool Update( ToDoList todolist)
            {
                int result = 0;
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // All fourteen data columns are overwritten, so a partly changed object writes
                    // back its unchanged values too; ID is only used in the WHERE clause and is
                    // never changed.
                    string sql = "UPDATE " + _tableName + " SET " + _ItemName + "=@ItemName, " + _DueDate + "=@DueDate, " + _PromptDate + "=@PromptDate, " + _Description + "=@Description, " + _StatusID + "=@StatusID, " + _Active + "=@Active, " + _Priority + "=@Priority, " + _AssetID + "=@AssetID, " + _CustomerID + "=@CustomerID, " + _DocID + "=@DocID, " + _EmpID + "=@EmpID, " + _ProjectID + "=@ProjectID, " + _JobID + "=@JobID, " + _StockID + "=@StockID WHERE " + _ID + "=@ID";
                    IDbCommand cmd = DataConnection.Command(connection, sql);
					
					// The ID parameter is added first but matched by name, so its position
					// relative to the SET parameters does not matter.
					AddParameter(cmd, "ID", todolist.ID);
					
                    // The parameter names match the @ placeholders in the SET list.
                    AddParameter(cmd, "ItemName", todolist.ItemName);
					AddParameter(cmd, "DueDate", todolist.DueDate);
					AddParameter(cmd, "PromptDate", todolist.PromptDate);
					AddParameter(cmd, "Description", todolist.Description);
					AddParameter(cmd, "StatusID", todolist.StatusID);
					AddParameter(cmd, "Active", todolist.Active);
					AddParameter(cmd, "Priority", todolist.Priority);
					AddParameter(cmd, "AssetID", todolist.AssetID);
					AddParameter(cmd, "CustomerID", todolist.CustomerID);
					AddParameter(cmd, "DocID", todolist.DocID);
					AddParameter(cmd, "EmpID", todolist.EmpID);
					AddParameter(cmd, "ProjectID", todolist.ProjectID);
					AddParameter(cmd, "JobID", todolist.JobID);
					AddParameter(cmd, "StockID", todolist.StockID);
                    connection.Open();
					result = cmd.ExecuteNonQuery();
                }
                // False means no row had this ID, and nothing was changed.
                return result > 0;
            }
          
            public static bool Delete( ToDoList todolist)
            {
                int result = 0;
                using (IDbConnection connection = DataConnection.Connection())
                {
                    string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    AddParameter(cmd, "ID", todolist.ID);
                    connection.Open();
                    result = cmd.ExecuteNonQuery();
                }
                // Gives true only when a row with that ID existed and was removed.
                return result > 0;
            }
		   public static bool DeleteAll()
            {
                int result = 0;
                using (IDbConnection connection = DataConnection.Connection())
                {
                    // Removes every row with no filter. It returns false only when the table was
                    // already empty.
                    string sql = "DELETE FROM " + _tableName;
                    IDbCommand cmd = DataConnection.Command(connection, sql);
                    connection.Open();
                    result = cmd.ExecuteNonQuery();
                }
                return result > 0;
            }
		   
		   private static ToDoList ToObject(IDataReader reader)
            {
                var item = new ToDoList();
			    // ID is parsed with no DBNull check, so a NULL ID would make int.Parse throw.
			    item.ID = int.Parse(reader[_ID].ToString());
                if (reader[_ItemName] != DBNull.Value)
                {  
                    // Text columns are copied as is with ToString.
                    item.ItemName = reader[_ItemName].ToString();
                }
				if (reader[_DueDate] != DBNull.Value)
                {  
                    // The date goes through ToString and DateTime.Parse, so it round-trips through
                    // the current culture's date format.
                    item.DueDate = DateTime.Parse(reader[_DueDate].ToString());
                }
				if (reader[_PromptDate] != DBNull.Value)
                {  
                    // Parsed the same way as DueDate, through text.
                    item.PromptDate = DateTime.Parse(reader[_PromptDate].ToString());
                }
				if (reader[_Description] != DBNull.Value)
                {  
                    item.Description = reader[_Description].ToString();
                }
				if (reader[_StatusID] != DBNull.Value)
                {  
                    // Integer columns go through ToString and int.Parse, so the stored values must
                    // fit in an int.
                    item.StatusID = int.Parse(reader[_StatusID].ToString());
                }
				if (reader[_Active] != DBNull.Value)
                {  
                    // bool.Parse accepts only the text "True" or "False". This works because a bit
                    // column's value formats that way through ToString.
                    item.Active = bool.Parse(reader[_Active].ToString());
                }
				if (reader[_Priority] != DBNull.Value)
                {  
                    // Priority is kept as text and not parsed into a number.
                    item.Priority = reader[_Priority].ToString();
                }
				if (reader[_AssetID] != DBNull.Value)
                {  
                    // AssetID through StockID are nullable in the table as read here: each NULL is
                    // skipped rather than parsed.
                    item.AssetID = int.Parse(reader[_AssetID].ToString());
                }
				if (reader[_CustomerID] != DBNull.Value)
                {  
                    item.CustomerID = int.Parse(reader[_CustomerID].ToString());
                }
				if (reader[_DocID] != DBNull.Value)
                {  
                    item.DocID = int.Parse(reader[_DocID].ToString());
                }
				if (reader[_EmpID] != DBNull.Value)
                {  
                    item.EmpID = int.Parse(reader[_EmpID].ToString());
                }
				if (reader[_ProjectID] != DBNull.Value)
                {  
                    item.ProjectID = int.Parse(reader[_ProjectID].ToString());
                }
				if (reader[_JobID] != DBNull.Value)
                {  
                    item.JobID = int.Parse(reader[_JobID].ToString());
                }
				if (reader[_StockID] != DBNull.Value)
                {  
                    item.StockID = int.Parse(reader[_StockID].ToString());
                }
                return item;
            }
		/// <summary>
		/// Returns the same instance unchanged. No copy is made.
		/// </summary>
		private static ToDoList LoadObject(ToDoList todolist)
            {

                // SelectById and LoadObjects both route results through here, so per-object
                // loading added here would reach every select method.
                return todolist;
            }
            /// <summary>
            /// Builds a new list holding the same item references, in reader order. An empty input
            /// gives an empty list, never null.
            /// </summary>
            private static List<ToDoList> LoadObjects(List<ToDoList> todolists)
            {
                var items = new List<ToDoList>();
                foreach (var todolist in todolists)
                {
                     // Each item passes through LoadObject, so the list holds whatever it returns,
                     // in the same order.
                     items.Add(LoadObject(todolist));
                }
                return items;
            }
        }
    }
