namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// ProjectTypes Data Access Object
	/// </summary>
	public class ProjectTypes : DataAccessObject
	{
		/// <summary>
		/// Column names joined into the SQL text. Each must match a column of the ProjectType table
		/// exactly.
		/// </summary>
		private static string _tableName = "ProjectType";
		private static string _ID = "ID";
		private static string _TypeCode = "TypeCode";
		private static string _Description = "Description";
		private static string _IsActive = "IsActive";
		private static string _Timed = "Timed";
		private static string _Rate = "Rate";
		private static string _GLAccount = "GLAccount";
		private static string _AIForm1 = "AIForm1";
		private static string _AIForm2 = "AIForm2";
		
		#region -   Selectors   -

		/// <summary>
		/// Gets all ProjectTypes
		/// </summary>
		/// <returns>A collection of all ProjectTypes</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectType> SelectAll()
		{
			System.Collections.Generic.List<BusinessEntities.ProjectType> projecttypes = new System.Collections.Generic.List<BusinessEntities.ProjectType>();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);

				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projecttypes.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projecttypes);
		} // SelectAll

		/// <summary>
		/// Gets an ProjectType by passed id
		/// </summary>
		/// <param name="id">ID of the ProjectType to get</param>
		/// <returns>A single ProjectType whose ID is like id</returns>
		public static BusinessEntities.ProjectType SelectById(int id)
		{
			BusinessEntities.ProjectType projecttype = new BusinessEntities.ProjectType();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "ID", id);

				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projecttype = ToObject(reader);
				}
			} // using

			if (projecttype.ID > 0)
			{
				return LoadObject(projecttype);
			}
			else
			{
				return null;
			}
		} // SelectById

		/// <summary>
		/// Gets a collection of ProjectTypes by fieldName
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="value">Value to add</param>
		/// <returns>A collection of ProjectTypes</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectType> SelectBy(BusinessEntities.Constants.ProjectTypeFields fieldName, object value)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectType> projecttype = new System.Collections.Generic.List<BusinessEntities.ProjectType>();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
					" WHERE " + fieldName.ToString() + " = @value";

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "@value", value);
				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projecttype.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projecttype);
		}// SelectBy(fieldName, value)

		/// <summary>
		/// Gets a collection of ProjectTypes by fieldName
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="operatorType">Expression Operator</param>
		/// <param name="value">Value to add</param>
		/// <returns>A collection of ProjectTypes</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectType> SelectBy(BusinessEntities.Constants.ProjectTypeFields fieldName, string operatorType, object value)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectType> projecttype = new System.Collections.Generic.List<BusinessEntities.ProjectType>();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
					" WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "@value", value);
				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projecttype.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projecttype);
		}// SelectBy(fieldName, operatorType, value)

		/// <summary>
		/// Gets a collection of ProjectTypes by fieldName ordered by sortField
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="value">Value to add</param>
		/// <param name="sortField">Field Name to sort by</param>
		/// <returns>A collection of ProjectTypes</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectType> SelectBy(BusinessEntities.Constants.ProjectTypeFields fieldName, object value, BusinessEntities.Constants.ProjectTypeFields sortField)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectType> projecttype = new System.Collections.Generic.List<BusinessEntities.ProjectType>();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
				" WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "@value", value);
				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projecttype.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projecttype);
		}// SelectBy(fieldName, value, sortField)

		/// <summary>
		/// Gets a collection of ProjectTypes by fieldName ordered by sortField
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="operatorType">Expression Operator</param>
		/// <param name="value">Value to add</param>
		/// <param name="sortField">Field Name to sort by</param>
		/// <returns>A collection of ProjectTypes</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectType> SelectBy(BusinessEntities.Constants.ProjectTypeFields fieldName, string operatorType, object value, BusinessEntities.Constants.ProjectTypeFields sortField)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectType> projecttype = new System.Collections.Generic.List<BusinessEntities.ProjectType>();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
				" WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "@value", value);
				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projecttype.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projecttype);
		}// SelectBy(fieldName, operatorType, value, sortField)

		/// <summary>
		/// Inserts an ProjectType
		/// </summary>
		/// <param name="projecttype">ProjectType to insert</param>
		/// <returns>True if operation is successful, otherwise false.</returns>
		public static bool Insert(ref BusinessEntities.ProjectType projecttype)
		{
			int result = 0;

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "INSERT INTO " + _tableName +
						" (" + _TypeCode + ", " + _Description + ", " + _IsActive + ", " + _Timed + ", " + _Rate + ", " + _GLAccount + ", " + _AIForm1 + ", " + _AIForm2 + ") " +
						"VALUES (@TypeCode, @Description, @IsActive, @Timed, @Rate, @GLAccount, @AIForm1, @AIForm2) " + 
						"SET @ID = SCOPE_IDENTITY();";

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "TypeCode", projecttype.TypeCode);
				AddParameter(cmd, "Description", projecttype.Description);
				AddParameter(cmd, "IsActive", projecttype.IsActive);
				AddParameter(cmd, "Timed", projecttype.Timed);
				AddParameter(cmd, "Rate", projecttype.Rate);
				AddParameter(cmd, "GLAccount", projecttype.GLAccount);
				AddParameter(cmd, "AIForm1", projecttype.AIForm1);
				AddParameter(cmd, "AIForm2", projecttype.AIForm2);
				// The output parameter must exist before execution so that SET @ID has somewhere
				// to write. It is declared as Int32 so the value read back can be cast to int.
				AddParameter(cmd, "ID", null, System.Data.DbType.Int32, System.Data.ParameterDirection.Output);
				System.Data.IDataParameter outID = (System.Data.IDataParameter)(cmd.Parameters["ID"]);
				conn.Open();
				result = cmd.ExecuteNonQuery();

				#region Variable Assignments

				// The cast relies on the output value being a non-null int. It would throw if no
				// identity was produced.
				projecttype.ID = (int)outID.Value;

				#endregion

			} // using

			// The count reflects the rows inserted, so true means one row was added.
			return (result > 0);
		} // Insert

		/// <summary>
		/// Updates an existing ProjectType
		/// </summary>
		/// <param name="projecttype">ProjectType to update. The ID must be set</param>
		/// <returns>True if operation is successful, otherwise false.</returns>
		public static bool Update(BusinessEntities.ProjectType projecttype)
		{
			int result = 0;

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName +
						" SET " + _TypeCode + "=@TypeCode, " + _Description + "=@Description, " + _IsActive + "=@IsActive, " + _Timed + "=@Timed, " + _Rate + "=@Rate, " + _GLAccount + "=@GLAccount, " + _AIForm1 + "=@AIForm1, " + _AIForm2 + "=@AIForm2 " +
						"WHERE " + _ID + "=@ID";

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "ID", projecttype.ID);
				AddParameter(cmd, "TypeCode", projecttype.TypeCode);
				AddParameter(cmd, "Description", projecttype.Description);
				AddParameter(cmd, "IsActive", projecttype.IsActive);
				AddParameter(cmd, "Timed", projecttype.Timed);
				AddParameter(cmd, "Rate", projecttype.Rate);
				AddParameter(cmd, "GLAccount", projecttype.GLAccount);
				AddParameter(cmd, "AIForm1", projecttype.AIForm1);
				AddParameter(cmd, "AIForm2", projecttype.AIForm2);

				conn.Open();
				result = cmd.ExecuteNonQuery();

			} // using

			return (result > 0);
		} // Update

		/// <summary>
		/// Deletes a ProjectType
		/// </summary>
		/// <param name="projecttype">ProjectType to delete</param>
		/// <returns>True if operation is successful, otherwise false.</returns>
		public static bool Delete(BusinessEntities.ProjectType projecttype)
		{
			int result = 0;

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "ID", projecttype.ID);

				conn.Open();
				result = cmd.ExecuteNonQuery();

			} // using

			return (result > 0);
		} // Delete

		#endregion
		#region -   Hydrators   -

		/// <summary>
		/// Hydrates an object from a data source
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>An object of T from the data source</returns>
		private static BusinessEntities.ProjectType ToObject(System.Data.IDataReader reader)
		{
			BusinessEntities.ProjectType obj = new BusinessEntities.ProjectType();

			#region Initialize Object

			obj.ID = int.Parse(reader[_ID].ToString());
			if (reader[_TypeCode] != System.DBNull.Value) { obj.TypeCode = reader[_TypeCode].ToString(); };
			if (reader[_Description] != System.DBNull.Value) { obj.Description = reader[_Description].ToString(); };
			if (reader[_IsActive] != System.DBNull.Value) { obj.IsActive = bool.Parse(reader[_IsActive].ToString()); };
			if (reader[_Timed] != System.DBNull.Value) { obj.Timed = bool.Parse(reader[_Timed].ToString()); };
			// Rate and GLAccount are converted to text and parsed again. Both steps use the
			// current culture, so they agree with each other, and a GLAccount value that is not an
			// integer throws.
			if (reader[_Rate] != System.DBNull.Value) { obj.Rate = decimal.Parse(reader[_Rate].ToString()); };
			if (reader[_GLAccount] != System.DBNull.Value) { obj.GLAccount = int.Parse(reader[_GLAccount].ToString()); };
			if (reader[_AIForm1] != System.DBNull.Value) { obj.AIForm1 = reader[_AIForm1].ToString(); };
			if (reader[_AIForm2] != System.DBNull.Value) { obj.AIForm2 = reader[_AIForm2].ToString(); };

			#endregion

			return obj;
		} // ToObject

		/// <summary>
		/// Loads an ProjectType
		/// </summary>
		/// <param name="projecttype">ProjectType to load</param>
		/// <returns>A completely loaded ProjectType</returns>
		private static BusinessEntities.ProjectType LoadObject(BusinessEntities.ProjectType projecttype)
		{
			BusinessEntities.ProjectType obj = projecttype;

			#region Load Dependent Objects

			#endregion

			return obj;
		} // LoadObject

		/// <summary>
		/// Loads a collection of ProjectType
		/// </summary>
		/// <param name="projecttypes">A collection of ProjectType to load</param>
		/// <returns>A completely loaded collection of projecttypes</returns>
		private static System.Collections.Generic.List<BusinessEntities.ProjectType> LoadObjects(System.Collections.Generic.List<BusinessEntities.ProjectType> projecttypes)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectType> objects = new System.Collections.Generic.List<BusinessEntities.ProjectType>();

			foreach (BusinessEntities.ProjectType projecttype in projecttypes)
			{
				objects.Add(LoadObject(projecttype));
			} // foreach

			return objects;
		} // LoadObjects

		#endregion

	} // ProjectTypes
} // NorlaVio.DataAccessLayer
