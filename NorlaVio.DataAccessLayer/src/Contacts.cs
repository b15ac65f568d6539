/*
 * Maps rows of the Contacts table to Contact objects and back, using the DataConnection and
 * AddParameter helpers for connections, commands and parameters. Each public method opens its own
 * connection inside a using block, runs one command, and returns either a list, a single Contact
 * or null, or a bool that is true when at least one row was affected. Reads go through ToObject
 * for each row and then through LoadObjects or LoadObject before they are returned. Writes build
 * their SQL from the column-name fields and bind every value as a named parameter, and Insert
 * copies the database-generated ID back onto the caller's Contact.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Static-only data access for contacts; no instance state, so every call is independent and
	/// shares only the column-name fields below.
	/// </summary>
	public class Contacts : DataAccessObject
	{
		#region Declarations

        /// <summary>
        /// Table name concatenated into every query; changing it retargets all the SQL in this
        /// class.
        /// </summary>
        private static string _tableName = "Contacts";
        /// <summary>
        /// Each of these column names serves three roles: a column in the SQL text, the key for
        /// reading a reader column in ToObject, and, prefixed with '@', a placeholder name in
        /// Insert and Update.
        /// </summary>
        private static string _ID = "ID";
        private static string _CustomerID = "CustomerID";
        private static string _SupplierID = "SupplierID";
        private static string _Position = "Position";
        private static string _Department = "Department";
        private static string _ContactType = "ContactType";
        private static string _Surname = "Surname";
        private static string _AKA = "AKA";
        private static string _FirstNames = "FirstNames";
        private static string _Addr1 = "Addr1";
        private static string _Addr2 = "Addr2";
        private static string _Addr3 = "Addr3";
        private static string _Suburb = "Suburb";
        private static string _State = "State";
        private static string _PostCode = "PostCode";
        private static string _Country = "Country";
        private static string _WorkPhone = "WorkPhone";
        private static string _HomePhone = "HomePhone";
        private static string _Mobile = "Mobile";
        private static string _Fax = "Fax";
        private static string _Email = "Email";
        private static string _Skype = "Skype";
        private static string _Twitter = "Twitter";
        private static string _Facebook = "Facebook";
        private static string _LinkedIn = "LinkedIn";
        private static string _International = "International";
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";

		#endregion

		#region Default ( Select ) Methods

		/// <summary>
		/// Select all records from the Contacts table
		/// </summary>
		/// <returns>List(Of Contact)</returns>
		public static List<Contact> SelectAll()
		{
			// Rows are gathered into this list while the reader is open, then passed through
			// LoadObjects after the connection is disposed.
			List<Contact> list = new List<Contact>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// No WHERE or ORDER BY, so every row comes back in whatever order the database
				// chooses.
				string query = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(conn,query);
				conn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			// LoadObjects returns a new list with the same Contact instances in the same order; an
			// empty table gives an empty list, not null.
			return (LoadObjects(list));
		}

		/// <summary>
		/// Select a specific record from the Contacts table
		/// </summary>
		/// <returns>Contact</returns>
		public static Contact SelectById(int id)
		{
			// Starts as a blank Contact so that, when no row matches, the ID check below decides
			// the result from this fresh instance.
			Contact contact = new Contact();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The ID column comes from the field, while the value is bound as the @ID
				// parameter rather than spliced into the text.
				string query = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(conn, query);
				AddParameter(cmd, "ID", id);
				conn.Open();
				IDataReader reader = cmd.ExecuteReader();
				// Each matching row overwrites contact, so if more than one row were returned the
				// last one read would win.
				while (reader.Read())
				{
					contact = ToObject(reader);
				}
			}
			// A null result here means either no row matched or the row's ID was zero or negative;
			// callers cannot tell the two apart.
			if (contact.ID > 0)
			{
                return (LoadObject(contact));
			}
			return (null);
		}

		/// <summary>
		/// Select all records from the Contacts table for a specific field equals a value
		/// </summary>
		/// <returns>List(Of Contact)</returns>
		public static List<Contact> SelectBy(Constants.ContactFields fieldName, object value)
		{
			List<Contact> list = new List<Contact>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The enum value is turned into text by its member name, so that name must exactly
				// match a column in the table.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
				IDbCommand cmd = DataConnection.Command(conn, query);
				// The value is bound as a parameter; a null or DBNull value with '=' matches no
				// rows under standard SQL comparison.
				AddParameter(cmd, "@value", value);
				conn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return (LoadObjects(list));
		}

		/// <summary>
		/// Select all records from the Contacts table for a specific field with value
		/// </summary>
		/// <returns>List(Of Contact)</returns>
		public static List<Contact> SelectBy(Constants.ContactFields fieldName, 
			string operatorType, object value)
		{
			List<Contact> list = new List<Contact>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Whatever CheckOperator returns is placed verbatim between the column name and
				// @value, e.g. fieldName Surname with ">" gives "WHERE Surname > @value" (assuming
				// CheckOperator passes ">" through).
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
				IDbCommand cmd = DataConnection.Command(conn, query);
				AddParameter(cmd, "@value", value);
				conn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return (LoadObjects(list));
		}

		/// <summary>
		/// Select all records from the Contacts table for a specific field equals a value with sort
		/// </summary>
		/// <returns>List(Of Contact)</returns>
		public static List<Contact> SelectBy(Constants.ContactFields fieldName, 
			object value, Constants.ContactFields sortField)
		{
			List<Contact> list = new List<Contact>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Both the filter column and the sort column come from enum member names; ORDER BY
				// has no direction, so the sort is ascending.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + 
					" = @value ORDER BY " + sortField;
				IDbCommand cmd = DataConnection.Command(conn, query);
				AddParameter(cmd, "@value", value);
				conn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return (LoadObjects(list));
		}

		/// <summary>
		/// Select all records from the Contacts table for a field with value with Sort.
		/// </summary>
		/// <param name="fieldName">Field name to search</param>
		/// <param name="operatorType">Type of operator to use</param>
		/// <param name="value">Value to search by.</param>
		/// <param name="sortField">Field to Sort by</param>
		/// <returns>A list of Contacts</returns>
		public static List<Contact> SelectBy(Constants.ContactFields fieldName, 
			string operatorType, object value, Constants.ContactFields sortField)
		{
			List<Contact> list = new List<Contact>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Same shape as the operator overload with a trailing ORDER BY, e.g. "WHERE
				// Updated >= @value ORDER BY Surname".
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + 
					" " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
				IDbCommand cmd = DataConnection.Command(conn, query);
				AddParameter(cmd, "@value", value);
				conn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return (LoadObjects(list));
		}

		#endregion

		#region Default ( Insert, Update, Delete ) Methods

		/// <summary>
		/// 	<para>Inserts a record into the Contacts table.</para>
		/// 	<para>Returns true if successful</para>
		/// 	<para>Includes a ByRef parameter</para>
		/// </summary>
		/// <returns>Boolean</returns>
		/// <remarks>Return true if successful</remarks>
        public static bool Insert(ref Contact contact)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The ID column is left out of both lists so the database generates it; the
				// trailing SET reads SCOPE_IDENTITY in the same batch, which returns the identity
				// created by this INSERT rather than one from another scope.
				string query = "INSERT INTO " + _tableName + " (" + 
					_CustomerID + ", "+ 
					_SupplierID + ", "+ 
					_Position + ", "+ 
					_Department + ", "+ 
					_ContactType + ", "+ 
					_AKA + ", "+ 
					_Surname + ", "+ 
					_FirstNames + ", "+ 
					_Addr1 + ", "+ 
					_Addr2 + ", "+ 
					_Addr3 + ", "+ 
					_Suburb + ", "+ 
					_State + ", "+ 
					_PostCode + ", "+ 
					_Country + ", "+ 
					_WorkPhone + ", "+ 
					_HomePhone + ", "+ 
					_Mobile + ", "+ 
					_Fax + ", "+ 
					_Email + ", "+ 
					_Skype + ", "+ 
					_Twitter + ", "+ 
					_Facebook + ", "+ 
					_LinkedIn + ", "+ 
					_International + ", "+ 
					_UpdateUser + ", "+ 
					_Updated + ") VALUES (@" + 
					_CustomerID + ", @"+ 
					_SupplierID + ", @"+ 
					_Position + ", @"+ 
					_Department + ", @"+ 
					_ContactType + ", @"+ 
					_AKA + ", @"+ 
					_Surname + ", @"+ 
					_FirstNames + ", @"+ 
					_Addr1 + ", @"+ 
					_Addr2 + ", @"+ 
					_Addr3 + ", @"+ 
					_Suburb + ", @"+ 
					_State + ", @"+ 
					_PostCode + ", @"+ 
					_Country + ", @"+ 
					_WorkPhone + ", @"+ 
					_HomePhone + ", @"+ 
					_Mobile + ", @"+ 
					_Fax + ", @"+ 
					_Email + ", @"+ 
					_Skype + ", @"+ 
					_Twitter + ", @"+ 
					_Facebook + ", @"+ 
					_LinkedIn + ", @"+ 
					_International + ", @"+ 
					_UpdateUser + ", @"+ 
					_Updated + ") SET @ID = SCOPE_IDENTITY();";
				IDbCommand cmd = DataConnection.Command(conn, query);
			    // Parameter names here must match the "@" placeholders built above, one per column
			    // listed in the INSERT.
			    AddParameter(cmd, "CustomerID", contact.CustomerID);
			    AddParameter(cmd, "SupplierID", contact.SupplierID);
			    AddParameter(cmd, "Position", contact.Position);
			    AddParameter(cmd, "Department", contact.Department);
			    AddParameter(cmd, "ContactType", contact.ContactType);
			    AddParameter(cmd, "AKA", contact.AKA);
			    AddParameter(cmd, "Surname", contact.Surname);
			    AddParameter(cmd, "FirstNames", contact.FirstNames);
			    AddParameter(cmd, "Addr1", contact.Addr1);
			    AddParameter(cmd, "Addr2", contact.Addr2);
			    AddParameter(cmd, "Addr3", contact.Addr3);
			    AddParameter(cmd, "Suburb", contact.Suburb);
			    AddParameter(cmd, "State", contact.State);
			    AddParameter(cmd, "PostCode", contact.PostCode);
			    AddParameter(cmd, "Country", contact.Country);
			    AddParameter(cmd, "WorkPhone", contact.WorkPhone);
			    AddParameter(cmd, "HomePhone", contact.HomePhone);
			    AddParameter(cmd, "Mobile", contact.Mobile);
			    AddParameter(cmd, "Fax", contact.Fax);
			    AddParameter(cmd, "Email", contact.Email);
			    AddParameter(cmd, "Skype", contact.Skype);
			    AddParameter(cmd, "Twitter", contact.Twitter);
			    AddParameter(cmd, "Facebook", contact.Facebook);
			    AddParameter(cmd, "LinkedIn", contact.LinkedIn);
			    AddParameter(cmd, "International", contact.International);
			    AddParameter(cmd, "UpdateUser", contact.UpdateUser);
			    AddParameter(cmd, "Updated", contact.Updated);
				// Output parameter that receives SCOPE_IDENTITY; it is added without a value
				// because the database fills it in during execution.
				AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
				// The parameter is looked up by the same name it was added under, so its Value can
				// be read after ExecuteNonQuery.
				IDataParameter parameter = (IDataParameter)cmd.Parameters["ID"];
				conn.Open();
				result =  cmd.ExecuteNonQuery();
				// Reading the output value only works after execution; the cast to int expects the
				// identity to come back as a non-null Int32, and the assignment is how the
				// caller's Contact learns its new ID.
				contact.ID = (int)parameter.Value;
			}
			// ExecuteNonQuery counts the rows the INSERT affected, so one inserted row gives true.
			return (result > 0);
		}

		/// <summary>
		/// Updates a record in the Contacts table.  Returns true if successful
		/// </summary>
		/// <returns>Boolean</returns>
		/// <remarks>Return true if successful</remarks>
		public static bool Update(Contact contact)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Every column except ID is overwritten from the Contact, so any property left
				// unset on the object replaces the stored value.
				string query = "UPDATE " + _tableName + " SET " + 
					_CustomerID + "=@CustomerID, "+ 
					_SupplierID + "=@SupplierID, "+ 
					_Position + "=@Position, "+ 
					_Department + "=@Department, "+ 
					_ContactType + "=@ContactType, "+ 
					_AKA + "=@AKA, "+ 
					_Surname + "=@Surname, "+ 
					_FirstNames + "=@FirstNames, "+ 
					_Addr1 + "=@Addr1, "+ 
					_Addr2 + "=@Addr2, "+ 
					_Addr3 + "=@Addr3, "+ 
					_Suburb + "=@Suburb, "+ 
					_State + "=@State, "+ 
					_PostCode + "=@PostCode, "+ 
					_Country + "=@Country, "+ 
					_WorkPhone + "=@WorkPhone, "+ 
					_HomePhone + "=@HomePhone, "+ 
					_Mobile + "=@Mobile, "+ 
					_Fax + "=@Fax, "+ 
					_Email + "=@Email, "+ 
					_Skype + "=@Skype, "+ 
					_Twitter + "=@Twitter, "+ 
					_Facebook + "=@Facebook, "+ 
					_LinkedIn + "=@LinkedIn, "+ 
					_International + "=@International, "+ 
					_UpdateUser + "=@UpdateUser, "+ 
					_Updated + "=@Updated WHERE " + 
					_ID + "=@ID";
				IDbCommand cmd = DataConnection.Command(conn, query);
			    // ID is bound first, but only the WHERE clause uses it; the row to change is
			    // chosen by contact.ID alone.
			    AddParameter(cmd, "ID", contact.ID);
			    AddParameter(cmd, "CustomerID", contact.CustomerID);
			    AddParameter(cmd, "SupplierID", contact.SupplierID);
			    AddParameter(cmd, "Position", contact.Position);
			    AddParameter(cmd, "Department", contact.Department);
			    AddParameter(cmd, "ContactType", contact.ContactType);
			    AddParameter(cmd, "AKA", contact.AKA);
			    AddParameter(cmd, "Surname", contact.Surname);
			    AddParameter(cmd, "FirstNames", contact.FirstNames);
			    AddParameter(cmd, "Addr1", contact.Addr1);
			    AddParameter(cmd, "Addr2", contact.Addr2);
			    AddParameter(cmd, "Addr3", contact.Addr3);
			    AddParameter(cmd, "Suburb", contact.Suburb);
			    AddParameter(cmd, "State", contact.State);
			    AddParameter(cmd, "PostCode", contact.PostCode);
			    AddParameter(cmd, "Country", contact.Country);
			    AddParameter(cmd, "WorkPhone", contact.WorkPhone);
			    AddParameter(cmd, "HomePhone", contact.HomePhone);
			    AddParameter(cmd, "Mobile", contact.Mobile);
			    AddParameter(cmd, "Fax", contact.Fax);
			    AddParameter(cmd, "Email", contact.Email);
			    AddParameter(cmd, "Skype", contact.Skype);
			    AddParameter(cmd, "Twitter", contact.Twitter);
			    AddParameter(cmd, "Facebook", contact.Facebook);
			    AddParameter(cmd, "LinkedIn", contact.LinkedIn);
			    AddParameter(cmd, "International", contact.International);
			    AddParameter(cmd, "UpdateUser", contact.UpdateUser);
			    AddParameter(cmd, "Updated", contact.Updated);
				conn.Open();
				result =  cmd.ExecuteNonQuery();
			}
			// False when no row has the given ID, since the UPDATE then affects zero rows.
			return (result > 0);
		}

		/// <summary>
		/// Deletes a record from the Contacts table by a specific identifier.
		/// </summary>
		/// <returns>Boolean</returns>
		/// <remarks>Return true if successful</remarks>
		public static bool Delete(Contact contact)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Only contact.ID is used, so the other properties on the passed Contact do not
				// affect which row is removed.
				string query = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName,_ID);
				IDbCommand cmd = DataConnection.Command(conn,query);
				AddParameter(cmd, "ID", contact.ID);
				conn.Open();
				result = cmd.ExecuteNonQuery();				
			}
			// False when no row had that ID; the Contact object itself is left unchanged.
			return (result > 0);
		}

		#endregion

		#region Helper methods
		/// <summary>
		/// Builds one Contact from the reader's current row; it must be called after Read() has
		/// returned true, and it looks up every column by name.
		/// </summary>
		private static Contact ToObject(IDataReader reader)
		{
			Contact contact = new Contact();
			// ID is parsed without a DBNull check, unlike the other columns, so every row is
			// expected to have an ID.
			contact.ID = int.Parse(reader[_ID].ToString());
			// Each nullable column is copied only when it is not DBNull; for a null column the
			// property keeps whatever value a new Contact starts with.
			if (reader[_CustomerID] != DBNull.Value)
			{
				// Integer columns are parsed from their string form, e.g. a stored 42 becomes "42"
				// and then 42 again.
				contact.CustomerID = int.Parse(reader[_CustomerID].ToString());
			}
			if (reader[_SupplierID] != DBNull.Value)
			{
				contact.SupplierID = int.Parse(reader[_SupplierID].ToString());
			}
			if (reader[_Position] != DBNull.Value)
			{
				contact.Position = reader[_Position].ToString();
			}
			if (reader[_Department] != DBNull.Value)
			{
				contact.Department = reader[_Department].ToString();
			}
			if (reader[_ContactType] != DBNull.Value)
			{
				contact.ContactType = reader[_ContactType].ToString();
			}
			if (reader[_AKA] != DBNull.Value)
			{
				contact.AKA = reader[_AKA].ToString();
			}
			if (reader[_Surname] != DBNull.Value)
			{
				contact.Surname = reader[_Surname].ToString();
			}
			if (reader[_FirstNames] != DBNull.Value)
			{
				contact.FirstNames = reader[_FirstNames].ToString();
			}
			if (reader[_Addr1] != DBNull.Value)
			{
				contact.Addr1 = reader[_Addr1].ToString();
			}
			if (reader[_Addr2] != DBNull.Value)
			{
				contact.Addr2 = reader[_Addr2].ToString();
			}
			if (reader[_Addr3] != DBNull.Value)
			{
				contact.Addr3 = reader[_Addr3].ToString();
			}
			if (reader[_Suburb] != DBNull.Value)
			{
				contact.Suburb = reader[_Suburb].ToString();
			}
			if (reader[_State] != DBNull.Value)
			{
				contact.State = reader[_State].ToString();
			}
			if (reader[_PostCode] != DBNull.Value)
			{
				contact.PostCode = reader[_PostCode].ToString();
			}
			if (reader[_Country] != DBNull.Value)
			{
				contact.Country = reader[_Country].ToString();
			}
			if (reader[_WorkPhone] != DBNull.Value)
			{
				contact.WorkPhone = reader[_WorkPhone].ToString();
			}
			if (reader[_HomePhone] != DBNull.Value)
			{
				contact.HomePhone = reader[_HomePhone].ToString();
			}
			if (reader[_Mobile] != DBNull.Value)
			{
				contact.Mobile = reader[_Mobile].ToString();
			}
			if (reader[_Fax] != DBNull.Value)
			{
				contact.Fax = reader[_Fax].ToString();
			}
			if (reader[_Email] != DBNull.Value)
			{
				contact.Email = reader[_Email].ToString();
			}
			if (reader[_Skype] != DBNull.Value)
			{
				contact.Skype = reader[_Skype].ToString();
			}
			if (reader[_Twitter] != DBNull.Value)
			{
				contact.Twitter = reader[_Twitter].ToString();
			}
			if (reader[_Facebook] != DBNull.Value)
			{
				contact.Facebook = reader[_Facebook].ToString();
			}
			if (reader[_LinkedIn] != DBNull.Value)
			{
				contact.LinkedIn = reader[_LinkedIn].ToString();
			}
			if (reader[_International] != DBNull.Value)
			{
				contact.International = reader[_International].ToString();
			}
			if (reader[_UpdateUser] != DBNull.Value)
			{
				// UpdateUser is read as an int, like CustomerID and SupplierID, by parsing the
				// column's text.
				contact.UpdateUser = int.Parse(reader[_UpdateUser].ToString());
			}
			if (reader[_Updated] != DBNull.Value)
			{
				// The date goes through ToString and DateTime.Parse, which both use the current
				// culture, so the round trip depends on the two agreeing on the format.
				contact.Updated = DateTime.Parse(reader[_Updated].ToString());
			}
			return (contact);
		}
		/// <summary>
		/// Pass-through step that every single result and every list element goes through before it
		/// leaves this class.
		/// </summary>
		private static Contact LoadObject(Contact contact)
		{
			// Returns the same instance it was given; nothing is copied or changed.
			Contact returnValue = contact;
			return (returnValue);
		}
		private static List<Contact> LoadObjects(List<Contact> contacts)
		{
			// A fresh list is built, so the list from the read loop is never handed to callers
			// directly.
			List<Contact> returnValue = new List<Contact>();
			foreach (Contact contact in contacts)
			{
				returnValue.Add(LoadObject(contact));
			}
			return (returnValue);
		}
		#endregion
	}
}
