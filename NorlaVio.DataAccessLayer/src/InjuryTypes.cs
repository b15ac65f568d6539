/*
 * Maps rows of the InjuryType table to InjuryType objects and writes objects back, using ADO.NET
 * interfaces obtained from DataConnection. Each public method is static and follows the same path:
 * it opens a fresh connection in a using block, builds SQL text from the static table and column
 * names, binds values with AddParameter, and executes. Read methods then turn each row into an
 * object with ToObject and pass the list through LoadObjects. Nothing is kept between calls, so
 * each call opens its own connection. The SelectBy overloads write the InjuryTypeFields member
 * names into the SQL as column names, exactly as they are spelled.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class InjuryTypes : DataAccessObject
	{
		/// <summary>
		/// These table and column names are shared by the SQL builders and by ToObject. The column
		/// strings are also the reader keys, so renaming one changes both the statements and the
		/// row mapping.
		/// </summary>
		private static string _tableName = "InjuryType";
		private static string _ID = "ID";
		private static string _Description = "Description";
		private static string _IsActive = "IsActive";

		public InjuryTypes()
		{
		}

		/// <summary>
		/// Returns every row in whatever order the database delivers, since no ORDER BY is added.
		/// An empty table gives an empty list, not null.
		/// </summary>
		public static List<InjuryType> SelectAll()
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(con, sql);

				con.Open();

				// All rows are read into the list before the using block ends, because disposing
				// the connection at that point would leave the reader unusable.
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

		/// <summary>
		/// Looks up one row by primary key and returns null when no usable row was found.
		/// </summary>
		public static InjuryType SelectById(int id)
		{
		    var injurytype = new InjuryType();

			using (var con = DataConnection.Connection())
			{
				var sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				var cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "ID", id);

				con.Open();

				var reader = cmd.ExecuteReader();
				// If several rows matched, each read overwrites the previous one, so the last row
				// wins. With no rows, the freshly constructed instance stays.
				while (reader.Read())
				{
				    injurytype = ToObject(reader);
				}
			}

		    // Only a positive ID returns the object and anything else returns null, so callers
		    // must check for null. When no row was read, the outcome depends on the ID a new
		    // InjuryType starts with.
		    return injurytype.ID > 0 ? LoadObject(injurytype) : null;
		}

		public static List<InjuryType> SelectBy(Constants.InjuryTypeFields fieldName, object value)
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @" + "value";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

		/// <summary>
		/// Works like the equality form, but the comparison operator comes from the caller. It goes
		/// through CheckOperator before being placed between the column and the parameter.
		/// </summary>
		public static List<InjuryType> SelectBy(Constants.InjuryTypeFields fieldName, string operatorType, object value)
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @" + "value";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

		public static List<InjuryType> SelectBy(Constants.InjuryTypeFields fieldName1, string operatorType1, object value1, Constants.InjuryTypeFields fieldName2, string operatorType2, object value2) 
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +  " @" + "value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) +  " @" + "value2";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

		/// <summary>
		/// Works like the AND form, except that joinOperand is inserted into the SQL text as given
		/// to join the two conditions. For example, passing OR returns rows matching either
		/// condition.
		/// </summary>
		public static List<InjuryType> SelectBy(Constants.InjuryTypeFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.InjuryTypeFields fieldName2, string operatorType2, object value2) 
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +  " @" + "value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) +  " @" + "value2";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

		/// <summary>
		/// Takes three conditions joined by two caller-chosen words, with no parentheses added, so
		/// normal SQL precedence applies. AND binds tighter than OR, so a OR b AND c means a OR (b
		/// AND c).
		/// </summary>
		public static List<InjuryType> SelectBy(Constants.InjuryTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.InjuryTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.InjuryTypeFields fieldName3, string operatorType3, object value3) 
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +  " @" + "value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) +  " @" + "value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) +  " @" + "value3";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				AddParameter(cmd, "@value3", value3);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

		/// <summary>
		/// Filters by equality and adds ORDER BY on sortField. No direction is appended, so the
		/// sort is ascending.
		/// </summary>
		public static List<InjuryType> SelectBy(Constants.InjuryTypeFields fieldName, object value, Constants.InjuryTypeFields sortField)
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @" + "value ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

		/// <summary>
		/// Filters with an operator checked by CheckOperator and sorts ascending on sortField.
		/// </summary>
		public static List<InjuryType> SelectBy(Constants.InjuryTypeFields fieldName, string operatorType, object value, Constants.InjuryTypeFields sortField)
		{
			List<InjuryType> injurytypes = new List<InjuryType>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @" + "value" +  " ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					injurytypes.Add(ToObject(reader));
			}

			return LoadObjects(injurytypes);
		}

        /// <summary>
        /// Inserts Description and IsActive, lets the database assign the key, and writes that key
        /// back onto the passed object.
        /// </summary>
        public static bool Insert(ref InjuryType injurytype)
        {
            int ret = 0;

            using (IDbConnection con = DataConnection.Connection())
            {
                // SCOPE_IDENTITY returns the identity generated in the current scope, so the batch
                // reports this insert's key rather than one from another session.
                string sql = "INSERT INTO " + _tableName + " (" + _Description + ", " + _IsActive + ") VALUES (@Description, @IsActive) " + 
               "SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "Description", injurytype.Description);
                AddParameter(cmd, "IsActive", injurytype.IsActive);
                // This output parameter starts without a value and is filled by the SET statement
                // when the batch runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A handle to the output parameter is kept so its Value can be read after
                // execution, once the provider has filled it in.
                var newId = (IDataParameter)cmd.Parameters["ID"];

                con.Open();

                // ExecuteNonQuery counts the rows affected by the INSERT, so one inserted row
                // gives 1 and the method returns true.
                ret = cmd.ExecuteNonQuery();            

                // The cast expects the output to hold an int. If the batch left the parameter
                // unset, the cast throws and ID is not assigned.
                injurytype.ID = (int)newId.Value;
            
            }

            return ret > 0;
        }

		/// <summary>
		/// Overwrites Description and IsActive on the row with the matching ID. It returns false
		/// when no row has that ID, for example for an object that was never inserted.
		/// </summary>
		public static bool Update(InjuryType injurytype)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _IsActive + "=@IsActive WHERE " + _ID + "=@ID";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "ID", injurytype.ID);
				AddParameter(cmd, "Description", injurytype.Description);
				AddParameter(cmd, "IsActive", injurytype.IsActive); 

				con.Open();

				ret = cmd.ExecuteNonQuery();
			}

			return ret > 0;
		}

		/// <summary>
		/// Removes the row matching the object's ID and ignores all other properties. It returns
		/// false when no row matched.
		/// </summary>
		public static bool Delete(InjuryType injurytype)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "ID", injurytype.ID);

				con.Open();

				ret = cmd.ExecuteNonQuery();
			}

			return ret > 0;
		}

		/// <summary>
		/// Empties the table in one statement. It returns false when the table was already empty,
		/// because zero rows were affected.
		/// </summary>
		public static bool DeleteAll()
		{
			int ret = 0;
			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "DELETE FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(con, sql);

				con.Open();

				ret = cmd.ExecuteNonQuery();
			}

			return ret > 0;
		}

		/// <summary>
		/// Builds one InjuryType from the reader's current row. ID must be present: DBNull turns
		/// into an empty string and int.Parse throws on it. Description and IsActive are optional,
		/// and a DBNull leaves the property at its default.
		/// </summary>
		private static InjuryType ToObject(IDataReader reader)
		{
            var injurytype = new InjuryType
            {
                ID = int.Parse(reader[_ID].ToString())
            };

            if (reader[_Description] != System.DBNull.Value)
				injurytype.Description = reader[_Description].ToString();

			// IsActive goes through its text form: a bool true gives the text True, which
			// bool.Parse turns back into true. Text other than True or False throws.
			if (reader[_IsActive] != System.DBNull.Value)
				injurytype.IsActive = bool.Parse(reader[_IsActive].ToString());


			return injurytype;
		}

		/// <summary>
		/// Hook applied to every object returned by the select methods; it returns its argument
		/// unchanged.
		/// </summary>
		private static InjuryType LoadObject(InjuryType injurytype)
		{
			return injurytype;
		}

		/// <summary>
		/// Returns a new list with the same objects in the same order, each passed through
		/// LoadObject. An empty input gives an empty list.
		/// </summary>
		private static List<InjuryType> LoadObjects(List<InjuryType> injurytypes)
		{
            var objs = new List<InjuryType>();
            foreach (var injurytype in injurytypes)
            {
                objs.Add(LoadObject(injurytype));
            }
            
            return objs;
		}
	}
}
