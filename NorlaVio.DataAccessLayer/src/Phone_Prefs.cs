/*
 * Maps rows of the Phone_Prefs table to Phone_Pref entities and back, using SQL text built at run
 * time. Each public method opens its own connection from DataConnection inside a using block,
 * builds a command, binds values through AddParameter, and then either reads rows or runs a
 * non-query. Read paths turn each row into an entity with ToObject, then pass the results through
 * LoadObjects and LoadObject before returning them. The only state shared between calls is the
 * static column-name strings, which keep the SQL text and the reader lookups in step.
 */
#region Using
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities.Constants;
#endregion

namespace NorlaVio.DataAccessLayer
{
	public class Phone_Prefs: DataAccessObject
	{
		/// <summary>
		/// Table name placed in every statement this class builds.
		/// </summary>
		private static string _tableName = "Phone_Prefs";
		/// <summary>
		/// Column-name constants. ToObject reads columns by these names, and Insert and Update
		/// build their column lists from them, so changing one here changes both the SQL and the
		/// reader lookups.
		/// </summary>
		private static string _ID = "ID";
		private static string _AutoEmail = "AutoEmail";
		private static string _EmailToCustomer = "EmailToCustomer";
		private static string _EmailToReferred = "EmailToReferred";
		private static string _EnforceQA = "EnforceQA";
		private static string _NotificationEmails = "NotificationEmails";

		#region Public Methodss

		/// <summary>
		/// Returns every row as an entity. An empty table gives an empty list, not null.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectAll()
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				// SELECT * is enough because ToObject picks columns by name, but the result must
				// still carry all six named columns.
				string spName = "SELECT * FROM "+ _tableName;
				IDbCommand command = DataConnection.Command(connection, spName);
				// The using block closes the connection once the loop ends, and every row has
				// already been copied into the list by then, so LoadObjects works only on
				// in-memory entities.
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		/// <summary>
		/// Returns the entity whose ID equals id, or null when no row matches.
		/// </summary>
		public static NorlaVio.BusinessEntities.Phone_Pref SelectById(int id)
		{
			NorlaVio.BusinessEntities.Phone_Pref phone_pref = new NorlaVio.BusinessEntities.Phone_Pref();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "ID", id);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				// If more than one row were returned, each pass overwrites phone_pref, so the last
				// row read wins.
				while (reader.Read())
				{
					phone_pref = ToObject(reader);
				}
			}
			// When no row is read, phone_pref is still the freshly constructed entity, and this
			// test turns it into null. A stored row whose ID is zero or negative is reported as
			// null too.
			if (phone_pref.ID > 0)
				return LoadObject(phone_pref);
			else
				return null;
		}

		/// <summary>
		/// Equality filter on one column. The column name comes from the enum member's ToString, so
		/// enum member names must match column names exactly, while the value travels as a bound
		/// parameter.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectBy(Phone_PrefFields fieldName, object value)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectBy(Phone_PrefFields fieldName, string operatorType, object value)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		/// <summary>
		/// Two conditions joined by a fixed AND. value1 binds to the first condition and value2 to
		/// the second.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectBy(Phone_PrefFields fieldName1, string operatorType1, object value1, Phone_PrefFields fieldName2, string operatorType2, object value2)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectBy(Phone_PrefFields fieldName1, string operatorType1, object value1, string joinOperand, Phone_PrefFields fieldName2, string operatorType2, object value2)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 " + " " + joinOperand +" " +fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		/// <summary>
		/// Three conditions with two caller-chosen joins, and no parentheses are added. Standard
		/// SQL precedence therefore applies: with joinOperand1 "OR" and joinOperand2 "AND", the
		/// filter means cond1 OR (cond2 AND cond3).
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectBy(Phone_PrefFields fieldName1, string operatorType1, object value1, string joinOperand1, Phone_PrefFields fieldName2, string operatorType2, object value2, string joinOperand2, Phone_PrefFields fieldName3, string operatorType3, object value3)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				// The doubled spaces around the join words do not change the meaning of the SQL.
				string spName = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 " + " " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2 " + "  " + joinOperand2 + " "+ fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				AddParameter(command, "@value3", value3);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		/// <summary>
		/// Equality filter with the rows ordered by sortField. With no direction given, SQL sorts
		/// ascending, and LoadObjects keeps that order.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectBy(Phone_PrefFields fieldName, object value, Phone_PrefFields sortField)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		/// <summary>
		/// Operator filter plus ORDER BY. It combines the CheckOperator overload with the sorted
		/// overload.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Phone_Pref> SelectBy(Phone_PrefFields fieldName, string operatorType, object value, Phone_PrefFields sortField)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					phone_prefs.Add(ToObject(reader));
				}
			}
			return LoadObjects(phone_prefs);
		}

		/// <summary>
		/// Inserts the five value columns and leaves ID to the database. The generated key is
		/// written back into the caller's object, which is why the parameter is passed by ref.
		/// </summary>
		public static bool Insert(ref NorlaVio.BusinessEntities.Phone_Pref phone_pref)
		{
			int rowAffected = 0;
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "INSERT INTO " + _tableName;
				spName += " (";
				spName += _AutoEmail + ", ";
				spName += _EmailToCustomer + ", ";
				spName += _EmailToReferred + ", ";
				spName += _EnforceQA + ", ";
				spName += _NotificationEmails;
				spName += ") VALUES (";
				spName += "@AutoEmail" + ", ";
				spName += "@EmailToCustomer" + ", ";
				spName += "@EmailToReferred" + ", ";
				spName += "@EnforceQA" + ", ";
				spName += "@NotificationEmails";
				// SCOPE_IDENTITY is the SQL Server function that returns the last identity value
				// created in the current scope. Assigning it to the output parameter @ID carries
				// the new key back in the same round trip.
				spName += ") SET @ID = SCOPE_IDENTITY();";
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "AutoEmail", phone_pref.AutoEmail);
				AddParameter(command, "EmailToCustomer", phone_pref.EmailToCustomer);
				AddParameter(command, "EmailToReferred", phone_pref.EmailToReferred);
				AddParameter(command, "EnforceQA", phone_pref.EnforceQA);
				AddParameter(command, "NotificationEmails", phone_pref.NotificationEmails);
				// The output parameter starts with no value and is typed Int32. It is fetched from
				// the parameter collection before execution so its Value can be read after
				// ExecuteNonQuery.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter outIDParam = (IDataParameter)command.Parameters["ID"];
				connection.Open();
				rowAffected = command.ExecuteNonQuery();
				// The key is copied onto the entity while the connection is still open inside the
				// using block.
				phone_pref.ID = (int)outIDParam.Value;
			}
			// True when the INSERT reported at least one affected row.
			return (rowAffected > 0);
		}

		/// <summary>
		/// Overwrites all five value columns of the row whose ID matches. The ID itself is never
		/// changed, and the method returns false when no row has that ID.
		/// </summary>
		public static bool Update(NorlaVio.BusinessEntities.Phone_Pref phone_pref)
		{
			int rowAffected = 0;
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = "UPDATE " + _tableName + " SET ";
				spName += _AutoEmail + "=@AutoEmail, ";
				spName += _EmailToCustomer + "=@EmailToCustomer, ";
				spName += _EmailToReferred + "=@EmailToReferred, ";
				spName += _EnforceQA + "=@EnforceQA, ";
				spName += _NotificationEmails + "=@NotificationEmails";
				spName += " WHERE " + _ID + "=@ID";
				IDbCommand command = DataConnection.Command(connection, spName);
				// ID is bound first, although it appears last in the SQL. The parameters are
				// named, so the order of these calls does not have to follow the text.
				AddParameter(command, "ID", phone_pref.ID);
				AddParameter(command, "AutoEmail", phone_pref.AutoEmail);
				AddParameter(command, "EmailToCustomer", phone_pref.EmailToCustomer);
				AddParameter(command, "EmailToReferred", phone_pref.EmailToReferred);
				AddParameter(command, "EnforceQA", phone_pref.EnforceQA);
				AddParameter(command, "NotificationEmails", phone_pref.NotificationEmails);
				connection.Open();
				rowAffected = command.ExecuteNonQuery();
			}
			return (rowAffected > 0);
		}

		/// <summary>
		/// Only phone_pref.ID is used; the other properties of the entity play no part in which row
		/// is removed. The method returns false when no row had that ID.
		/// </summary>
		public static bool Delete(NorlaVio.BusinessEntities.Phone_Pref phone_pref)
		{
			int rowAffected = 0;
			using(IDbConnection connection = DataConnection.Connection())
			{
				string spName = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, spName);
				AddParameter(command, "ID", phone_pref.ID);
				connection.Open();
				rowAffected = command.ExecuteNonQuery();
			}
			return (rowAffected > 0);
		}

		/// <summary>
		/// Removes every row of the table. On a table that is already empty, zero rows are affected
		/// and the result is false.
		/// </summary>
		public static bool DeleteAll()
		{
			int rowAffected = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				string spName = "DELETE FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, spName);
				connection.Open();
				rowAffected = command.ExecuteNonQuery();
			}
			return (rowAffected > 0);
		}

		#endregion

		#region Private Methods

		/// <summary>
		/// Builds one entity from the reader's current row. ID is converted with Int32.Parse of its
		/// string form and has no DBNull check, so that column must hold a value.
		/// </summary>
		private static NorlaVio.BusinessEntities.Phone_Pref ToObject(IDataReader reader)
		{
			NorlaVio.BusinessEntities.Phone_Pref phone_pref = new NorlaVio.BusinessEntities.Phone_Pref();
			phone_pref.ID = Int32.Parse(reader[_ID].ToString());
			// Each value column is copied only when it is not DBNull, so a NULL in the database
			// leaves the entity's constructed default in place. Booleans go through ToString and
			// then Boolean.Parse, which accepts the "True" and "False" text that .NET gives for
			// bool values.
			if (reader[_AutoEmail] != DBNull.Value)
				phone_pref.AutoEmail = Boolean.Parse(reader[_AutoEmail].ToString());
			if (reader[_EmailToCustomer] != DBNull.Value)
				phone_pref.EmailToCustomer = Boolean.Parse(reader[_EmailToCustomer].ToString());
			if (reader[_EmailToReferred] != DBNull.Value)
				phone_pref.EmailToReferred = Boolean.Parse(reader[_EmailToReferred].ToString());
			if (reader[_EnforceQA] != DBNull.Value)
				phone_pref.EnforceQA = Boolean.Parse(reader[_EnforceQA].ToString());
			// NotificationEmails is taken as the text form of whatever the column holds.
			if (reader[_NotificationEmails] != DBNull.Value)
				phone_pref.NotificationEmails = reader[_NotificationEmails].ToString();
			return phone_pref;
		}

		/// <summary>
		/// Returns the entity unchanged. Every read path passes through this method, SelectById
		/// directly and the list methods via LoadObjects.
		/// </summary>
		private static NorlaVio.BusinessEntities.Phone_Pref LoadObject(NorlaVio.BusinessEntities.Phone_Pref phone_pref)
		{
			return phone_pref;
		}

		/// <summary>
		/// Copies the entities into a new list with the same count and order, applying LoadObject
		/// to each one. An empty input gives an empty list.
		/// </summary>
		private static List<NorlaVio.BusinessEntities.Phone_Pref> LoadObjects(List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefs)
		{
			List<NorlaVio.BusinessEntities.Phone_Pref> phone_prefsList = new List<NorlaVio.BusinessEntities.Phone_Pref>();
			foreach (NorlaVio.BusinessEntities.Phone_Pref phone_pref in phone_prefs)
			{
				phone_prefsList.Add(LoadObject(phone_pref));
			}
			return phone_prefsList;
		}

		#endregion
	}
}
