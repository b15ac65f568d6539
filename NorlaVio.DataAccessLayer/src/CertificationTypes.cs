/*
 * Maps rows of the CertificationType table to CertificationType objects and back through the
 * ADO.NET interfaces, with one static method per query or change. Every method gets its own
 * connection from DataConnection inside a using block, builds the SQL text from the table and
 * column names in the static fields, binds values through AddParameter, opens the connection and
 * runs the command before the connection is disposed. Read methods turn each row into an entity
 * with ToObject and pass the results through LoadObjects or LoadObject before returning them.
 * Write methods report success as an affected-row count above zero. The fixed name fields are the
 * only state the calls share.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Data;
namespace NorlaVio.DataAccessLayer 
{ 
	public class CertificationTypes: DataAccessObject 
	{ 
		/// <summary>
		/// Table and column names used to build every statement; ToObject also indexes the reader
		/// with the column names, so they must match the database columns exactly.
		/// </summary>
		private static string _tableName = "CertificationType";
		private static string _ID = "ID";
		private static string _Description = "Description";
		/// <summary>
		/// Returns every row in a new list; an empty table gives an empty list, not null.
		/// </summary>
		public static List<CertificationType> SelectAll() {
			List<CertificationType> certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName;
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}
		/// <summary>
		/// Returns the row whose ID matches, or null when no row is found.
		/// </summary>
		public static CertificationType SelectById(int id){
			CertificationType certificationtype = new CertificationType();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName,_ID);
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "ID", id);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				// If several rows matched, each read overwrites the previous one, so the last row
				// wins; if none is read the freshly constructed object is kept.
				while (reader.Read())
				{
					certificationtype = ToObject(reader);
				}
			}
			// An ID of zero or less is taken to mean no row was read; a stored row with such an ID
			// would also come back as null.
			if(certificationtype.ID > 0)
			{
				return LoadObject(certificationtype);
			}
			else
			{
				return null;
			}
		}
		/// <summary>
		/// The field argument becomes column text through string concatenation, so its text form
		/// has to equal a column name; only the value travels as a parameter.
		/// </summary>
		public static List<CertificationType> SelectBy(Constants.CertificationTypeFields fieldName, object value) {
			List<CertificationType> certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}

		/// <summary>
		/// Works like the equality overload, but the comparison text comes from CheckOperator
		/// applied to operatorType.
		/// </summary>
		public static List<CertificationType> SelectBy(Constants.CertificationTypeFields fieldName, string operatorType, object value) {
			List<CertificationType> certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}

		/// <summary>
		/// The join between the two conditions is fixed to AND, so both must hold for a row to be
		/// returned.
		/// </summary>
		public static List<CertificationType> SelectBy(Constants.CertificationTypeFields fieldName1, string operatorType1, object value1, Constants.CertificationTypeFields fieldName2, string operatorType2, object value2) {
			List<CertificationType> certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value1", value1);
				AddParameter(Cmd, "@value2", value2);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}
		/// <summary>
		/// joinOperand is inserted as-is between the two conditions, so the caller supplies the SQL
		/// keyword, such as AND or OR.
		/// </summary>
		public static List<CertificationType> SelectBy(Constants.CertificationTypeFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.CertificationTypeFields fieldName2, string operatorType2, object value2) {
			List<CertificationType>  certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value1", value1);
				AddParameter(Cmd, "@value2", value2);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}
		public static List<CertificationType> SelectBy(Constants.CertificationTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.CertificationTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.CertificationTypeFields fieldName3, string operatorType3, object value3) {
			List<CertificationType>  certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				// No parentheses are added, so SQL precedence applies: with joinOperand1 set to OR
				// and joinOperand2 set to AND, the filter reads as condition1 OR (condition2 AND
				// condition3).
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value1", value1);
				AddParameter(Cmd, "@value2", value2);
				AddParameter(Cmd, "@value3", value3);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}
		/// <summary>
		/// sortField follows ORDER BY with no direction, so rows come back in ascending order of
		/// that column.
		/// </summary>
		public static List<CertificationType> SelectBy(Constants.CertificationTypeFields fieldName, object value, Constants.CertificationTypeFields sortField) {
			List<CertificationType>  certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}
		public static List<CertificationType> SelectBy(Constants.CertificationTypeFields fieldName, string operatorType, object value, Constants.CertificationTypeFields sortField) {
			List<CertificationType> certificationtypes = new List<CertificationType>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					certificationtypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(certificationtypes);
		}
		/// <summary>
		/// Inserts only Description and lets the database assign ID, which is then written back
		/// onto the object passed in.
		/// </summary>
		public static bool Insert(ref CertificationType certificationtype)
		{
			int result = 0;
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				// SCOPE_IDENTITY gives the identity value generated by this INSERT in the same
				// scope, and the batch stores it in the output parameter @ID.
				string sCommand = "INSERT INTO " + _tableName + " (" +  _Description + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "Description", certificationtype.Description);
				AddParameter(Cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
				// The parameter is looked up before execution so that its Value can be read once
				// ExecuteNonQuery has filled it.
				IDataParameter pID = (IDataParameter)Cmd.Parameters["ID"];
				conn.Open();
				result = Cmd.ExecuteNonQuery();
				// The cast expects the output to come back as an Int32, and it is read before the
				// using block disposes the connection.
				certificationtype.ID = (int)pID.Value;
			}
			// ExecuteNonQuery counts the inserted row, so a successful insert gives 1 and returns
			// true.
			return result > 0;
		}
		/// <summary>
		/// Overwrites the Description of the row that has the object's ID; returns false when no
		/// row has that ID.
		/// </summary>
		public static bool Update(CertificationType certificationtype)
		{
			int result = 0;
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "UPDATE " + _tableName + " SET " + 
				_Description + "=@Description" + " WHERE " + _ID + "=@ID";

				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "ID", certificationtype.ID);
				AddParameter(Cmd, "Description", certificationtype.Description);
				conn.Open();
				result = Cmd.ExecuteNonQuery();
			}
			return result > 0;
		}
		/// <summary>
		/// Only the object's ID is used to pick the row; its other properties are ignored.
		/// </summary>
		public static bool Delete(CertificationType certificationtype)
		{
			int result = 0;
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "ID", certificationtype.ID);
				conn.Open();
				result = Cmd.ExecuteNonQuery();
			}
			return result > 0;
		}
		/// <summary>
		/// Removes every row; returns false when the table was already empty, because zero rows
		/// were affected.
		/// </summary>
		public static bool DeleteAll()
		{
			int result = 0;
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "DELETE FROM " + _tableName;
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				conn.Open();
				result = Cmd.ExecuteNonQuery();
			}
			return result > 0;
		}
		/// <summary>
		/// Builds one entity from the reader's current row, so it may only be called after Read has
		/// returned true.
		/// </summary>
		private static CertificationType ToObject(IDataReader reader)
		{
			CertificationType certificationtype = new CertificationType();
			// The ID goes through its text form into Int32.Parse; a DBNull ID would become an
			// empty string and make Parse throw.
			certificationtype.ID = Int32.Parse(reader[_ID].ToString());
			// When Description is NULL, the property keeps whatever value the new object was
			// constructed with.
			if(reader[_Description] != DBNull.Value)
			{
			certificationtype.Description = reader[_Description].ToString();
			}
			return certificationtype;
		}
		/// <summary>
		/// Returns its argument unchanged; every read result passes through it before reaching the
		/// caller.
		/// </summary>
		private static CertificationType LoadObject(CertificationType certificationtype){
			return certificationtype;
		}
		/// <summary>
		/// Builds a new list that holds the same object references in the same order, each one
		/// passed through LoadObject.
		/// </summary>
		private static List<CertificationType> LoadObjects(List<CertificationType> certificationtypes){
			List<CertificationType> objects = new List<CertificationType>();
			foreach(CertificationType certificationtype in certificationtypes){
				objects.Add(LoadObject(certificationtype));
			}
			return objects;
		}
	} 
} 
