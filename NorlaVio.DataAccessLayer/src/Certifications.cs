/*
 * Reads and writes rows of the Certifications table and maps each row to a Certification object.
 * Every method opens its own connection through DataConnection and builds SQL from the static
 * column-name fields or Constants.CertificationFields values. Values are bound as parameters.
 * Selectors stream rows through ToObject and pass the collected list through LoadObjects before
 * returning it. The CRUD methods follow the same connect, build, bind and execute sequence, and
 * report success as ExecuteNonQuery affecting at least one row. No state is shared between calls
 * besides the static column names.
 */
using System;
using System.Data;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// All members are static, so callers use the class directly. Every public method creates,
	/// opens and disposes its own connection inside a using block.
	/// </summary>
	public class Certifications : DataAccessObject
	{
		#region Private Fields

		/// <summary>
		/// Table and column names used both to build SQL text and to index the data reader in
		/// ToObject. Renaming a field value changes both at once, so it must match the database
		/// column exactly.
		/// </summary>
		private static string _tableName = "Certifications";
		private static string _ID = "ID";
		private static string _CertifName = "CertifName";
		private static string _GroupID = "GroupID";
		private static string _TypeID = "TypeID";
		private static string _CategoryID = "CategoryID";
		private static string _AssetID = "AssetID";
		private static string _AssetTypeID = "AssetTypeID";
		private static string _EmployeeID = "EmployeeID";
		private static string _DocID = "DocID";
		private static string _AuthorisedBy = "AuthorisedBy";
		private static string _CertificationDate = "CertificationDate";
		private static string _ExpiryDate = "ExpiryDate";
		private static string _RenewalInterval = "RenewalInterval";
		private static string _CertificationApproval = "CertificationApproval";
		private static string _Notes = "Notes";

		#endregion

		#region Selectors


		/// <summary>
		/// Returns every row in table order as the database yields it. An empty table gives an
		/// empty list, not null.
		/// </summary>
		public static List<Certification> SelectAll()
		{
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sql);

				connection.Open();

				// Rows are read one at a time while the connection is still open. The loop must
				// finish before the using block closes the connection.
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}

			return LoadObjects(result);

		}


		/// <summary>
		/// Looks up one certification by primary key. Returns null when no row matches.
		/// </summary>
		public static Certification SelectById(int id)
		{


		// Build the results list from the db results.
			Certification result = new Certification();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Only the table and column names are formatted into the text; the id itself
				// travels as the @ID parameter.
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "ID", id);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// If several rows came back, each overwrites the last, so the final row wins. If
				// none came back, result stays the freshly constructed object.
				while (reader.Read())
				{
					result = ToObject(reader);
				}
			}

			// Only return a valid business object.
			if (result.ID > 0)
			{
				// An ID above zero is taken as proof that a row was read. For example, a lookup
				// for id 7 with no match leaves result unchanged and falls through to return null.
				return LoadObject(result);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Filters by equality on one column. The enum value is concatenated into the SQL, so it is
		/// written as its member name, and each member must match a column name.
		/// </summary>
		public static List<Certification> SelectBy(Constants.CertificationFields fieldName, object value)
		{
			// Build the results list from the db results.
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + 
				             " WHERE " + fieldName + " = @value";

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			return LoadObjects(result);

		}

		public static List<Certification> SelectBy(Constants.CertificationFields fieldName, string operatorType, object value)
		{
			// Build the results list from the db results.
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + 
				             " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			return LoadObjects(result);

		}

		/// <summary>
		/// Two conditions, always joined with AND. Each condition gets its own numbered parameter
		/// so the two values stay distinct.
		/// </summary>
		public static List<Certification> SelectBy(Constants.CertificationFields fieldName1, string operatorType1, object value1,
		                                           Constants.CertificationFields fieldName2, string operatorType2, object value2)
		{
			// Build the results list from the db results.
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + 
				             " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			return LoadObjects(result);

		}

		/// <summary>
		/// Like the two-condition form, but joinOperand is inserted verbatim between the
		/// conditions, for example "OR".
		/// </summary>
		public static List<Certification> SelectBy(Constants.CertificationFields fieldName1, string operatorType1, object value1, string joinOperand,
		                                           Constants.CertificationFields fieldName2, string operatorType2, object value2)
		{
			// Build the results list from the db results.
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + 
				             " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			return LoadObjects(result);

		}

		/// <summary>
		/// Three conditions joined by two caller-given operands. SQL precedence applies, not
		/// left-to-right order: with joinOperand1 "OR" and joinOperand2 "AND" the filter means
		/// cond1 OR (cond2 AND cond3).
		/// </summary>
		public static List<Certification> SelectBy(Constants.CertificationFields fieldName1, string operatorType1, object value1, string joinOperand1,
		                                           Constants.CertificationFields fieldName2, string operatorType2, object value2, string joinOperand2,
		                                           Constants.CertificationFields fieldName3, string operatorType3, object value3)
		{
			// Build the results list from the db results.
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// The extra spaces around the parameter names are ignored by SQL and only pad the
				// text.
				string sql = "SELECT * FROM " + _tableName +
				             " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				AddParameter(command, "@value3", value3);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			return LoadObjects(result);

		}

		/// <summary>
		/// Equality filter plus ORDER BY on a second column. No direction is given, so rows sort
		/// ascending.
		/// </summary>
		public static List<Certification> SelectBy(Constants.CertificationFields fieldName, object value, Constants.CertificationFields sortField)
		{
			// Build the results list from the db results.
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + 
				             " WHERE " + fieldName + " = @value ORDER BY " + sortField;

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			return LoadObjects(result);
		}

		/// <summary>
		/// Caller-chosen operator combined with an ascending sort on sortField.
		/// </summary>
		public static List<Certification> SelectBy(Constants.CertificationFields fieldName, string operatorType, object value, Constants.CertificationFields sortField)
		{
			// Build the results list from the db results.
			List<Certification> result = new List<Certification>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
					" WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			return LoadObjects(result);
		}

		#endregion

		#region CRUD Methods

		/// <summary>
		/// Inserts a new row and writes the generated key back into the caller's object through the
		/// ref parameter.
		/// </summary>
		public static bool Insert(ref Certification certification)
		{
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// ID is left out of the column list because the database assigns it.
				// SCOPE_IDENTITY() then copies the new key into the @ID output parameter within
				// the same batch.
				string sql = "INSERT INTO " + _tableName +
				             " (" +
				             _CertifName + ", " +
				             _GroupID + ", " +
				             _TypeID + ", " +
				             _CategoryID + ", " +
				             _AssetID + ", " +
				             _AssetTypeID + ", " +
				             _EmployeeID + ", " +
				             _DocID + ", " +
				             _AuthorisedBy + ", " +
				             _CertificationDate + ", " +
				             _ExpiryDate + ", " +
				             _RenewalInterval + ", " +
				             _CertificationApproval + ", " +
				             _Notes +
				             ") VALUES (@CertifName, @GroupID, @TypeID, @CategoryID, @AssetID, @AssetTypeID, @EmployeeID, @DocID, @AuthorisedBy, @CertificationDate, @ExpiryDate, @RenewalInterval, @CertificationApproval, @Notes) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "CertifName", certification.CertifName);
				AddParameter(command, "GroupID", certification.GroupID);
				AddParameter(command, "TypeID", certification.TypeID);
				AddParameter(command, "CategoryID", certification.CategoryID);
				AddParameter(command, "AssetID", certification.AssetID);
				AddParameter(command, "AssetTypeID", certification.AssetTypeID);
				AddParameter(command, "EmployeeID", certification.EmployeeID);
				AddParameter(command, "DocID", certification.DocID);
				AddParameter(command, "AuthorisedBy", certification.AuthorisedBy);
				AddParameter(command, "CertificationDate", certification.CertificationDate);
				AddParameter(command, "ExpiryDate", certification.ExpiryDate);
				AddParameter(command, "RenewalInterval", certification.RenewalInterval);
				AddParameter(command, "CertificationApproval", certification.CertificationApproval);
				AddParameter(command, "Notes", certification.Notes);

				// Declared as an Int32 output parameter so the value set by SCOPE_IDENTITY() can
				// be read back after execution.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

				// The parameter reference is taken before execution so its Value can be read once
				// the batch has run.
				IDataParameter idParam = (IDataParameter)command.Parameters["ID"];

				connection.Open();
				result = command.ExecuteNonQuery();

				// Reads the key only after ExecuteNonQuery returns. If the output value came back
				// as DBNull, this unboxing cast would throw InvalidCastException.
				certification.ID = (int)idParam.Value;
			}

			// ExecuteNonQuery returns the affected row count; one inserted row gives 1, which maps
			// to true.
			return result > 0;
		}

		/// <summary>
		/// Overwrites every non-key column of the row whose ID matches. Returns false when no row
		/// has that ID.
		/// </summary>
		public static bool Update(Certification certification)
		{
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The padding spaces before each '=' only align the text and do not change the
				// statement.
				string sql = "UPDATE " + _tableName + " SET " + 
						_CertifName + "           =@CertifName, " +
						_GroupID + "              =@GroupID, " +
						_TypeID + "               =@TypeID, " +
						_CategoryID + "           =@CategoryID, " +
						_AssetID + "              =@AssetID, " +
						_AssetTypeID + "          =@AssetTypeID, " +
						_EmployeeID + "           =@EmployeeID, " +
						_DocID + "                =@DocID, " +
						_AuthorisedBy + "         =@AuthorisedBy, " +
						_CertificationDate + "    =@CertificationDate, " +
						_ExpiryDate + "           =@ExpiryDate, " +
						_RenewalInterval + "      =@RenewalInterval, " +
						_CertificationApproval + "=@CertificationApproval, " +
						_Notes + "                =@Notes WHERE " +
						_ID + "        =@ID";

				IDbCommand command = DataConnection.Command(connection, sql);

				// The ID binds the WHERE clause, and the remaining parameters bind the SET list.
				// Every column is rewritten, so fields left at their defaults on the object are
				// stored as those defaults.
				AddParameter(command, "ID", certification.ID);
				AddParameter(command, "CertifName", certification.CertifName);
				AddParameter(command, "GroupID", certification.GroupID);
				AddParameter(command, "TypeID", certification.TypeID);
				AddParameter(command, "CategoryID", certification.CategoryID);
				AddParameter(command, "AssetID", certification.AssetID);
				AddParameter(command, "AssetTypeID", certification.AssetTypeID);
				AddParameter(command, "EmployeeID", certification.EmployeeID);
				AddParameter(command, "DocID", certification.DocID);
				AddParameter(command, "AuthorisedBy", certification.AuthorisedBy);
				AddParameter(command, "CertificationDate", certification.CertificationDate);
				AddParameter(command, "ExpiryDate", certification.ExpiryDate);
				AddParameter(command, "RenewalInterval", certification.RenewalInterval);
				AddParameter(command, "CertificationApproval", certification.CertificationApproval);
				AddParameter(command, "Notes", certification.Notes);

				connection.Open();
				result = command.ExecuteNonQuery();
			}

			return result > 0;
		}

		/// <summary>
		/// Only certification.ID is read; the other properties of the object play no part in
		/// choosing the row.
		/// </summary>
		public static bool Delete(Certification certification)
		{
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "ID", certification.ID);

				connection.Open();
				result = command.ExecuteNonQuery();
			}

			return result > 0;
		}

		/// <summary>
		/// Removes every row with no filter. Returns false when the table was already empty,
		/// because zero rows are affected.
		/// </summary>
		public static bool DeleteAll()
		{
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "DELETE FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sql);

				connection.Open();
				result = command.ExecuteNonQuery();
			}

			return result > 0;
		}

		#endregion

		#region Private Methods

		/// <summary>
		/// Builds one Certification from the reader's current row. Each nullable column is copied
		/// only when it is not DBNull, so null columns keep the object's default property values.
		/// </summary>
		private static Certification ToObject(IDataReader reader)
		{
			Certification certification = new Certification();
			// ID is parsed without a null check. A DBNull ID gives an empty string here, and
			// int.Parse throws FormatException on it.
			certification.ID = int.Parse(reader[_ID].ToString());

			// Each value is converted to text and parsed back. For example, a stored 42 becomes
			// "42" and then the int 42.
			if (reader[_CertifName] != DBNull.Value)
			{
				certification.CertifName = reader[_CertifName].ToString();
			}

			if (reader[_GroupID] != DBNull.Value)
			{
				certification.GroupID = int.Parse(reader[_GroupID].ToString());
			}

			if (reader[_TypeID] != DBNull.Value)
			{
				certification.TypeID = int.Parse(reader[_TypeID].ToString());
			}

			if (reader[_CategoryID] != DBNull.Value)
			{
				certification.CategoryID = int.Parse(reader[_CategoryID].ToString());
			}

			if (reader[_AssetID] != DBNull.Value)
			{
				certification.AssetID = int.Parse(reader[_AssetID].ToString());
			}

			if (reader[_AssetTypeID] != DBNull.Value)
			{
				certification.AssetTypeID = int.Parse(reader[_AssetTypeID].ToString());
			}

			if (reader[_EmployeeID] != DBNull.Value)
			{
				certification.EmployeeID = int.Parse(reader[_EmployeeID].ToString());
			}

			if (reader[_DocID] != DBNull.Value)
			{
				certification.DocID = int.Parse(reader[_DocID].ToString());
			}

			if (reader[_AuthorisedBy] != DBNull.Value)
			{
				certification.AuthorisedBy = int.Parse(reader[_AuthorisedBy].ToString());
			}

			if (reader[_CertificationDate] != DBNull.Value)
			{
				// The date goes through its string form, so DateTime.Parse reads it with the
				// current culture's format rules.
				certification.CertificationDate = DateTime.Parse(reader[_CertificationDate].ToString());
			}

			if (reader[_ExpiryDate] != DBNull.Value)
			{
				certification.ExpiryDate = DateTime.Parse(reader[_ExpiryDate].ToString());
			}

			if (reader[_RenewalInterval] != DBNull.Value)
			{
				certification.RenewalInterval = int.Parse(reader[_RenewalInterval].ToString());
			}

			if (reader[_CertificationApproval] != DBNull.Value)
			{
				certification.CertificationApproval = reader[_CertificationApproval].ToString();
			}

			if (reader[_Notes] != DBNull.Value)
			{
				certification.Notes = reader[_Notes].ToString();
			}

			return certification;
		}

		/// <summary>
		/// Returns the same instance it receives, unchanged. Both SelectById and LoadObjects call
		/// this as the last step before handing out an object.
		/// </summary>
		private static Certification LoadObject(Certification certification)
		{
			return certification;
		}

		/// <summary>
		/// Builds a new list with each item passed through LoadObject, keeping the input order. An
		/// empty input gives an empty list.
		/// </summary>
		private static List<Certification> LoadObjects(List<Certification> certifications)
		{
			List<Certification> result = new List<Certification>();

			foreach (Certification certification in certifications)
			{
				result.Add(LoadObject(certification));
			}

			return result;
		}

		#endregion
	}
}
