namespace NorlaVio.DataAccessLayer
{
	#region

	using System;
	using System.Collections.Generic;
	using System.Data;

	using NorlaVio.BusinessEntities;
	using NorlaVio.BusinessEntities.Constants;

	#endregion

	///<summary>
	/// Provides data access methods for Bookmarks
	///</summary>
	public class Bookmarks : DataAccessObject
	{
		#region Variables and Properties

		/// <summary>
		/// Table name in database
		/// </summary>
		private static string _tableName = "Bookmarks";
		/// <summary>
		/// Field name _ID.
		/// </summary>
		private static string _ID = "ID";
		/// <summary>
		/// Field name _JobID.
		/// </summary>
		private static string _JobID = "JobID";
		/// <summary>
		/// Field name _EqupID.
		/// </summary>
		private static string _EqupID = "EqupID";
		/// <summary>
		/// Field name _CustomerID.
		/// </summary>
		private static string _CustomerID = "CustomerID";
		/// <summary>
		/// Field name _BookmarkDate.
		/// </summary>
		private static string _BookmarkDate = "BookmarkDate";
		#endregion

		#region Public methods

		/// <summary>
		/// Retrieves all records for Bookmark
		/// </summary>
		/// <returns>List of Bookmark records</returns>
		public static List<Bookmark> SelectAll()
		{
			// Rows are mapped while the connection is open; the list is passed to LoadObjects only
			// after the using block has closed it.
			List<Bookmark> bookmarks = new List<Bookmark>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;

				IDbCommand com = DataConnection.Command(con, sql);
				con.Open();

				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookmarks.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookmarks);
		}

		/// <summary>
		/// Retrieves a record corresponding to the passed ID
		/// </summary>
		/// <returns>Bookmark object</returns>
		public static Bookmark SelectById(int id)
		{
			Bookmark bookmark = new Bookmark();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "ID", id);
				con.Open();

				IDataReader reader = com.ExecuteReader();
				// Each matching row replaces the previous one, so the last row read wins; with no
				// rows the empty Bookmark remains.
				while (reader.Read())
				{
					bookmark = ToObject(reader);
				}
			}
			// An ID above zero shows that a row was read; an unmatched ID returns null instead of
			// the empty object.
			if (bookmark.ID > 0) return LoadObject(bookmark);
			return null;
		}
		/// <summary>
		/// Retrieves records for Bookmarks based on parameters
		/// </summary>
		/// <returns>List of Bookmark records</returns>
		public static List<Bookmark> SelectBy(BookmarkFields fieldName, object value)
		{
			List<Bookmark> bookmarks = new List<Bookmark>();
			using (IDbConnection con = DataConnection.Connection())
			{
				// The column comes from the BookmarkFields member name, so each member must match
				// a column of Bookmarks, including the spelling EqupID.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookmarks.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookmarks);
		}
		/// <summary>
		/// Retrieves records for Bookmarks based on parameters
		/// </summary>
		/// <returns>List of Bookmark records</returns>
		public static List<Bookmark> SelectBy(BookmarkFields fieldName, string operatorType, object value)
		{
			List<Bookmark> bookmarks = new List<Bookmark>();
			using (IDbConnection con = DataConnection.Connection())
			{
				// operatorType is inserted into the SQL text as it stands and must be a valid SQL
				// comparison; only value is passed as a parameter.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookmarks.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookmarks);
		}
		/// <summary>
		/// Retrieves records for Bookmarks based on parameters
		/// </summary>
		/// <returns>List of Bookmark records</returns>
		public static List<Bookmark> SelectBy(BookmarkFields fieldName, object value, BookmarkFields sortField)
		{
			List<Bookmark> bookmarks = new List<Bookmark>();
			using (IDbConnection con = DataConnection.Connection())
			{
				// sortField is likewise turned into a column name from its enum name.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookmarks.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookmarks);
		}
		/// <summary>
		/// Retrieves records for Bookmarks based on parameters
		/// </summary>
		/// <returns>List of Bookmark records</returns>
		public static List<Bookmark> SelectBy(BookmarkFields fieldName, string operatorType, object value, BookmarkFields sortField)
		{
			List<Bookmark> bookmarks = new List<Bookmark>();
			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookmarks.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookmarks);
		}
		/// <summary>
		/// Inserts a record into the data source. If the insert is successful,
		/// <see cref="Bookmark.ID">Bookmark.ID</see> is populated with
		/// the unique ID.
		/// </summary>
		/// <param name="bookmark">An instance of <see cref="Bookmark">Bookmark</see> class</param>
		/// <returns>True if insert succeeds; false otherwise</returns>
		public static bool Insert(ref Bookmark bookmark)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				// The INSERT and the SET run as one batch so that SCOPE_IDENTITY gives the ID
				// created by this insert.
				string sql = "INSERT INTO " + _tableName +
					" (" + _JobID + ", " + _EqupID + ", " + _CustomerID + ", " + _BookmarkDate +
					") VALUES (@JobID, @EqupID, @CustomerID, @BookmarkDate) SET @ID = SCOPE_IDENTITY();";

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "JobID", bookmark.JobID);
				AddParameter(com, "EqupID", bookmark.EqupID);
				AddParameter(com, "CustomerID", bookmark.CustomerID);
				AddParameter(com, "BookmarkDate", bookmark.BookmarkDate);
				AddParameter(com, "ID", null, DbType.Int32, ParameterDirection.Output);

				// The parameter reference is kept so that its Value can be read after execution.
				IDataParameter retParam = (IDataParameter)com.Parameters["ID"];

				con.Open();

				ret = com.ExecuteNonQuery();


				// The cast expects the identity to be an int; a NULL identity would come back as
				// DBNull. Because the parameter is ref, the caller's object receives the new ID.
				bookmark.ID = (int)retParam.Value;
			}

			return ret > 0;
		}
		/// <summary>
		/// Updates a record in the data source.
		/// </summary>
		/// <param name="bookmark">An instance of <see cref="Bookmark">Bookmark</see> class</param>
		/// <returns>True if update succeeds; false otherwise</returns>
		public static bool Update(Bookmark bookmark)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				// All four columns are overwritten from the object, and the row is chosen only by
				// ID.
				string sql = "UPDATE " + _tableName + " SET "
					+ _JobID + "=@JobID, " + _EqupID + "=@EqupID, " + _CustomerID + "=@CustomerID, " + _BookmarkDate + "=@BookmarkDate WHERE " + _ID + "=@ID";

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "ID", bookmark.ID);
				AddParameter(com, "JobID", bookmark.JobID);
				AddParameter(com, "EqupID", bookmark.EqupID);
				AddParameter(com, "CustomerID", bookmark.CustomerID);
				AddParameter(com, "BookmarkDate", bookmark.BookmarkDate);

				con.Open();

				ret = com.ExecuteNonQuery();
			}

			return ret > 0;
		}

		/// <summary>
		/// Deletes a record from the data source.
		/// </summary>
		/// <param name="bookmark">An instance of <see cref="Bookmark">Bookmark</see> class</param>
		/// <returns>True if delete succeeds; false otherwise</returns>
		public static bool Delete(Bookmark bookmark)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "ID", bookmark.ID);

				con.Open();

				ret = com.ExecuteNonQuery();
			}

			// Gives false when no row had this ID.
			return ret > 0;
		}

		/// <summary>
		/// Converts a data reader into an instance and returns the instance
		/// </summary>
		/// <param name="reader">A data reader containing the data</param>
		/// <returns>An instance of Bookmark corresponding to the data
		/// on which the data reader was positioned</returns>
		private static Bookmark ToObject(IDataReader reader)
		{
			Bookmark b = new Bookmark();
			// ID is parsed without a DBNull check, so the key column must not be NULL.
			b.ID = Int32.Parse(reader[_ID].ToString());

			if (reader[_JobID] != DBNull.Value)
			{
				b.JobID = Int32.Parse(reader[_JobID].ToString());
			}
			if (reader[_EqupID] != DBNull.Value)
			{
				b.EqupID = Int32.Parse(reader[_EqupID].ToString());
			}
			if (reader[_CustomerID] != DBNull.Value)
			{
				b.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
			}
			if (reader[_BookmarkDate] != DBNull.Value)
			{
				// The date is turned into text and parsed back, which relies on the current
				// culture reading the format it produced.
				b.BookmarkDate = DateTime.Parse(reader[_BookmarkDate].ToString());
			}
			return b;
		}

		/// <summary>
		/// Loads a Bookmark instance from the passed Bookmark instance
		/// </summary>
		/// <param name="bookmark">An instance of Bookmark</param>
		/// <returns>An instance of <see cref="Bookmark">Bookmark</see></returns>
		private static Bookmark LoadObject(Bookmark bookmark)
		{
			// Returns the same instance unchanged, as the single point that every loaded Bookmark
			// passes through.
			return bookmark;
		}

		/// <summary>
		/// Loads a collection of Bookmark objects from a collection of <see cref="Bookmark">Bookmark</see> objects
		/// </summary>
		/// <param name="bookmarks">A collection of Bookmark objects</param>
		/// <returns>A collection of <see cref="Bookmark">Bookmark</see> objects</returns>
		private static List<Bookmark> LoadObjects(List<Bookmark> bookmarks)
		{
			List<Bookmark> collection = new List<Bookmark>();
			foreach (Bookmark b in bookmarks)
			{
				collection.Add(LoadObject(b));
			}
			return collection;
		}
		#endregion
	}
}
