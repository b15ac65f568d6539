/*
 * Reads and writes rows of the ExplosiveTypes table as ExplosiveType entities through static
 * methods built on DataAccessObject's AddParameter and the DataConnection factory. Each public
 * method opens its own connection in a using block, builds SQL text from the column-name fields,
 * and binds caller values as parameters. Rows are mapped by ToObject and returned through
 * LoadObject or LoadObjects. Filter and sort columns come from Constants.ExplosiveTypeFields
 * member names, operators are screened by ValidOperator, and Insert copies the database-assigned
 * identity back onto the caller's entity.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class ExplosiveTypes : DataAccessObject
	{
		#region Class scope
        /// <summary>
        /// These names are used both in SQL text and as reader keys in ToObject, so each must match
        /// the database column exactly.
        /// </summary>
        private static string _tableName = "ExplosiveTypes";
        private static string _ID = "ID";
        private static string _ExplosiveName = "ExplosiveName";
        /// <summary>
        /// Entries are upper case with single inner spaces because ValidOperator only trims and
        /// upper-cases its input before looking it up here.
        /// </summary>
        private static readonly string[] _allowedOperators = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };
		#endregion
		
		#region Constructors
		#endregion

		#region Public Methods

        /// <summary>
        /// Returns every row unfiltered and unordered; an empty table yields an empty list, not
        /// null.
        /// </summary>
        public static List<ExplosiveType> SelectAll()
        {
            List<ExplosiveType> ItemSet = new List<ExplosiveType>();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection()) {
                String sQuery = "SELECT * FROM " + _tableName;
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sQuery);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return LoadObjects(ItemSet);
        }

        /// <summary>
        /// Returns null unless a row with a positive ID is read; if several rows match, the last
        /// one read is returned.
        /// </summary>
        public static ExplosiveType SelectById(Int32 id)
        {
            ExplosiveType theItem = new ExplosiveType();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection()) {
                string sqlQuery = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "ID", id);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { theItem = ToObject(reader); }
                // If no row was read, theItem is still the placeholder from above, so it leads to
                // null only while its ID is not positive.
                if (theItem.ID > 0) { return LoadObject(theItem); }
            }
            return null;
        }

        /// <summary>
        /// The enum member name becomes the column name in the SQL text, while value is sent only
        /// as a parameter.
        /// </summary>
        public static List<ExplosiveType> SelectBy(Constants.ExplosiveTypeFields fieldName, object value)
        {
            List<ExplosiveType> ItemSet = new List<ExplosiveType>();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return LoadObjects(ItemSet);
        }

        /// <summary>
        /// An operator outside _allowedOperators throws from ValidOperator before the connection is
        /// opened, so no query is sent.
        /// </summary>
        public static List<ExplosiveType> SelectBy(Constants.ExplosiveTypeFields fieldName, string operatorType, object value)
        {
            List<ExplosiveType> ItemSet = new List<ExplosiveType>();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " + _tableName  + " WHERE " + fieldName.ToString() + " " + ValidOperator(operatorType) + " @value";
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return LoadObjects(ItemSet);
        }

        /// <summary>
        /// ORDER BY has no direction, so results are sorted ascending on sortField.
        /// </summary>
        public static List<ExplosiveType> SelectBy(Constants.ExplosiveTypeFields fieldName, object value, Constants.ExplosiveTypeFields sortField)
        {
            List<ExplosiveType> ItemSet = new List<ExplosiveType>();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return LoadObjects(ItemSet);
        }

        /// <summary>
        /// Combines the checked operator and the ascending sort; both column names come from enum
        /// member names.
        /// </summary>
        public static List<ExplosiveType> SelectBy(Constants.ExplosiveTypeFields fieldName, string operatorType, object value, Constants.ExplosiveTypeFields sortField)
        {
            List<ExplosiveType> ItemSet = new List<ExplosiveType>();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " + _tableName  + " WHERE " + fieldName.ToString() + " " + ValidOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return LoadObjects(ItemSet);
        }

		/// <summary>
		/// The ExplosiveName column is bound through a parameter named ExplosiveType, so the
		/// placeholder in the VALUES clause and the AddParameter name must change together.
		/// </summary>
		public static Boolean Insert(ref ExplosiveType explosivetype)
		{
			int retVal = 0;
			using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				// SCOPE_IDENTITY() in the same batch captures the identity produced by this INSERT
				// rather than one produced by a trigger.
				String sqlQuery = "INSERT INTO " + _tableName + " ("
                                            + _ExplosiveName + ") "
                                            + "VALUES (@ExplosiveType) "
							                + "SET @ID = SCOPE_IDENTITY();";
				System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "ExplosiveType", explosivetype.ExplosiveName);

				AddParameter(command, "ID", null, System.Data.DbType.Int32, System.Data.ParameterDirection.Output);
				System.Data.IDataParameter outID = (System.Data.IDataParameter)command.Parameters["ID"];
				connection.Open();
				retVal = command.ExecuteNonQuery();
				// The output value exists only after the command runs, so this assignment must
				// follow ExecuteNonQuery.
				explosivetype.ID = (int)outID.Value;
			}
			// True when the INSERT reported at least one affected row.
			return retVal > 0;
		}
		
		/// <summary>
		/// Only ExplosiveName is written, matched on ID; returns false when no row has that ID.
		/// </summary>
		public static Boolean Update(ExplosiveType explosivetype)
		{
			int retVal = 0;
			using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				String sqlQuery = "UPDATE " + _tableName + " SET " 
                                            + _ExplosiveName + "=@ExplosiveType"
                                            +" WHERE " + _ID + "=@ID";
				System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);

				AddParameter(command, "ID", explosivetype.ID);
                AddParameter(command, "ExplosiveType", explosivetype.ExplosiveName);

				connection.Open();
				retVal = command.ExecuteNonQuery();
			}
			return retVal > 0;
		}

		/// <summary>
		/// Uses only the entity's ID; returns false when no matching row existed.
		/// </summary>
		public static Boolean Delete(ExplosiveType explosivetype)
		{
			int retVal = 0;
			using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sqlQuery = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);	
				AddParameter(command, "ID", explosivetype.ID);
				connection.Open();
				retVal = command.ExecuteNonQuery();
			}
			return retVal > 0;
		}

		#endregion
		
		#region Private Methods
		/// <summary>
		/// Trims and upper-cases the operator before checking it, so " like " is accepted as
		/// "LIKE", while null or empty input throws ArgumentException.
		/// </summary>
		private static string ValidOperator(string operatorType)
		{
			string op = (operatorType ?? String.Empty).Trim().ToUpperInvariant();
			if (Array.IndexOf(_allowedOperators, op) < 0)
			{ throw new ArgumentException("Unsupported comparison operator.", "operatorType"); }
			return op;
		}

		/// <summary>
		/// A NULL ID becomes an empty string and int.Parse throws FormatException; a NULL
		/// ExplosiveName leaves the entity's default value in place.
		/// </summary>
		private static ExplosiveType ToObject(System.Data.IDataReader reader)
		{
			ExplosiveType ExplosiveType = new ExplosiveType();
            ExplosiveType.ID = int.Parse(reader[_ID].ToString());
            if (reader[_ExplosiveName]   != System.DBNull.Value) { ExplosiveType.ExplosiveName = reader[_ExplosiveName].ToString(); }
			return ExplosiveType;
		}

		/// <summary>
		/// Returns its argument unchanged; every read path passes its entities through here.
		/// </summary>
		private static ExplosiveType LoadObject(ExplosiveType explosivetype)
		{
			return explosivetype;
		}

		/// <summary>
		/// Builds a new list in the input order, holding the same instances after each passes
		/// through LoadObject.
		/// </summary>
		private static List<ExplosiveType> LoadObjects(List<ExplosiveType> explosivetypes)
		{
			List<ExplosiveType> retVal = new List<ExplosiveType>();
			foreach (ExplosiveType explosivetype in explosivetypes) { retVal.Add(LoadObject(explosivetype)); }
			return retVal;
		}
		#endregion
	}
}
