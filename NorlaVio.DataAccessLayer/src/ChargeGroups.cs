/*
 * Reads and writes rows of the ChargeGroup table as ChargeGroup objects, each with an ID, a
 * Groupname and a decimal GroupRate. Each static method opens its own connection from
 * DataConnection inside a using block, builds SQL from the name fields, binds values through
 * AddParameter and runs one command. Query results go row by row through ToObject and then through
 * LoadObjects or LoadObject before being returned. Insert, Update and Delete report success as an
 * affected-row count above zero, and Insert also writes the database-assigned ID back onto the
 * caller's object.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Data;
namespace NorlaVio.DataAccessLayer 
{ 
	public class ChargeGroups: DataAccessObject 
	{ 
		/// <summary>
		/// Names used both in the SQL text and as reader column keys in ToObject; a mismatch with
		/// the real columns breaks both.
		/// </summary>
		private static string _tableName = "ChargeGroup";
		private static string _ID = "ID";
		private static string _Groupname = "Groupname";
		private static string _GroupRate = "GroupRate";
		/// <summary>
		/// Returns all charge groups in a new list, which is empty rather than null when the table
		/// has no rows.
		/// </summary>
		public static List<ChargeGroup> SelectAll() {
			List<ChargeGroup> chargegroups = new List<ChargeGroup>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName;
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}
		/// <summary>
		/// Looks up one group by ID and returns null when nothing matches.
		/// </summary>
		public static ChargeGroup SelectById(int id){
			ChargeGroup chargegroup = new ChargeGroup();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName,_ID);
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "ID", id);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				// Each row read replaces the previous object, so with duplicate IDs the last row
				// read is returned.
				while (reader.Read())
				{
					chargegroup = ToObject(reader);
				}
			}
			// An object still freshly constructed after the loop, or any row with an ID of zero or
			// less, gives null.
			if(chargegroup.ID > 0)
			{
				return LoadObject(chargegroup);
			}
			else
			{
				return null;
			}
		}
		public static List<ChargeGroup> SelectBy(Constants.ChargeGroupFields fieldName, object value) {
			List<ChargeGroup> chargegroups = new List<ChargeGroup>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}

		/// <summary>
		/// The comparison between column and value is whatever CheckOperator returns for
		/// operatorType.
		/// </summary>
		public static List<ChargeGroup> SelectBy(Constants.ChargeGroupFields fieldName, string operatorType, object value) {
			List<ChargeGroup> chargegroups = new List<ChargeGroup>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}

		/// <summary>
		/// Joins the two conditions with a fixed AND.
		/// </summary>
		public static List<ChargeGroup> SelectBy(Constants.ChargeGroupFields fieldName1, string operatorType1, object value1, Constants.ChargeGroupFields fieldName2, string operatorType2, object value2) {
			List<ChargeGroup> chargegroups = new List<ChargeGroup>();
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
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}
		/// <summary>
		/// The caller's joinOperand text goes between the conditions unchanged, for example OR to
		/// accept rows that match either one.
		/// </summary>
		public static List<ChargeGroup> SelectBy(Constants.ChargeGroupFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.ChargeGroupFields fieldName2, string operatorType2, object value2) {
			List<ChargeGroup>  chargegroups = new List<ChargeGroup>();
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
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}
		public static List<ChargeGroup> SelectBy(Constants.ChargeGroupFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.ChargeGroupFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.ChargeGroupFields fieldName3, string operatorType3, object value3) {
			List<ChargeGroup>  chargegroups = new List<ChargeGroup>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				// Without parentheses, AND binds tighter than OR: joinOperand1 AND with
				// joinOperand2 OR reads as (condition1 AND condition2) OR condition3.
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value1", value1);
				AddParameter(Cmd, "@value2", value2);
				AddParameter(Cmd, "@value3", value3);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}
		/// <summary>
		/// Filters on equality and sorts ascending by sortField, since no direction follows the
		/// column.
		/// </summary>
		public static List<ChargeGroup> SelectBy(Constants.ChargeGroupFields fieldName, object value, Constants.ChargeGroupFields sortField) {
			List<ChargeGroup>  chargegroups = new List<ChargeGroup>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}
		public static List<ChargeGroup> SelectBy(Constants.ChargeGroupFields fieldName, string operatorType, object value, Constants.ChargeGroupFields sortField) {
			List<ChargeGroup> chargegroups = new List<ChargeGroup>();
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "@value", value);
				conn.Open();
				IDataReader reader = Cmd.ExecuteReader();
				while (reader.Read())
				{
					chargegroups.Add(ToObject(reader));
				}
			}
			return LoadObjects(chargegroups);
		}
		/// <summary>
		/// Inserts Groupname and GroupRate, leaves ID to the database and copies the generated ID
		/// onto the object passed in.
		/// </summary>
		public static bool Insert(ref ChargeGroup chargegroup)
		{
			int result = 0;
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				// SET @ID = SCOPE_IDENTITY() runs in the same batch as the INSERT, so @ID receives
				// the identity value this insert produced.
				string sCommand = "INSERT INTO " + _tableName + " (" +  _Groupname + ", " + _GroupRate + ") VALUES (@Groupname, @GroupRate) SET @ID = SCOPE_IDENTITY();";
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "Groupname", chargegroup.Groupname);
				AddParameter(Cmd, "GroupRate", chargegroup.GroupRate);
				AddParameter(Cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
				// Keeping a reference to the output parameter lets its Value be read after
				// execution.
				IDataParameter pID = (IDataParameter)Cmd.Parameters["ID"];
				conn.Open();
				result = Cmd.ExecuteNonQuery();
				// The output Value is cast straight to int, so it must come back as an Int32.
				chargegroup.ID = (int)pID.Value;
			}
			// One inserted row makes the count 1, which returns true.
			return result > 0;
		}
		/// <summary>
		/// Replaces both Groupname and GroupRate of the row with the object's ID; false means no
		/// row had that ID.
		/// </summary>
		public static bool Update(ChargeGroup chargegroup)
		{
			int result = 0;
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = "UPDATE " + _tableName + " SET " + 
				_Groupname + "=@Groupname, " + 
				_GroupRate + "=@GroupRate" + " WHERE " + _ID + "=@ID";

				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "ID", chargegroup.ID);
				AddParameter(Cmd, "Groupname", chargegroup.Groupname);
				AddParameter(Cmd, "GroupRate", chargegroup.GroupRate);
				conn.Open();
				result = Cmd.ExecuteNonQuery();
			}
			return result > 0;
		}
		/// <summary>
		/// Deletes by ID only; returns false when no row had that ID.
		/// </summary>
		public static bool Delete(ChargeGroup chargegroup)
		{
			int result = 0;
			using (IDbConnection conn = DataAccessLayer.DataConnection.Connection())
			{
				string sCommand = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand Cmd = DataAccessLayer.DataConnection.Command(conn, sCommand);
				AddParameter(Cmd, "ID", chargegroup.ID);
				conn.Open();
				result = Cmd.ExecuteNonQuery();
			}
			return result > 0;
		}
		/// <summary>
		/// Reads the reader's current row into a new ChargeGroup; the caller must have advanced the
		/// reader with Read first.
		/// </summary>
		private static ChargeGroup ToObject(IDataReader reader)
		{
			ChargeGroup chargegroup = new ChargeGroup();
			// A DBNull ID would become an empty string here, and Int32.Parse would throw on it.
			chargegroup.ID = Int32.Parse(reader[_ID].ToString());
			if(reader[_Groupname] != DBNull.Value)
			{
			chargegroup.Groupname = reader[_Groupname].ToString();
			}
			// NULL columns are skipped, so Groupname and GroupRate keep the values the new object
			// was constructed with.
			if(reader[_GroupRate] != DBNull.Value)
			{
			// The decimal goes through ToString and Decimal.Parse, both under the current culture,
			// so a stored 12.50 comes back as 12.50.
			chargegroup.GroupRate = Decimal.Parse(reader[_GroupRate].ToString());
			}
			return chargegroup;
		}
		/// <summary>
		/// Hands back the same object it receives; every read result passes through it on the way
		/// out.
		/// </summary>
		private static ChargeGroup LoadObject(ChargeGroup chargegroup){
			return chargegroup;
		}
		/// <summary>
		/// Returns a new list holding the same references, in the same order, each passed through
		/// LoadObject.
		/// </summary>
		private static List<ChargeGroup> LoadObjects(List<ChargeGroup> chargegroups){
			List<ChargeGroup> objects = new List<ChargeGroup>();
			foreach(ChargeGroup chargegroup in chargegroups){
				objects.Add(LoadObject(chargegroup));
			}
			return objects;
		}
	} 
} 
