namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// ProjectStatus Data Access Object
	/// </summary>
	public class ProjectStatus : DataAccessObject
	{
		/// <summary>
		/// Column names used to build every SQL statement in this class. Each must match a column
		/// of the ProjectStatus table exactly, since they are joined straight into the SQL text.
		/// </summary>
		private static string _tableName = "ProjectStatus";
		private static string _ID = "ID";
		private static string _StatusCode = "StatusCode";
		private static string _Description = "Description";
		private static string _IsActive = "IsActive";
		private static string _OpenProjectsList = "OpenProjectsList";
		private static string _BackColor1 = "BackColor1";
		private static string _BackColor2 = "BackColor2";
		private static string _ForeColor = "ForeColor";
		private static string _Font = "Font";
		private static string _FontStyle = "FontStyle";
		
		#region -   Selectors   -

		/// <summary>
		/// Gets all ProjectStatuss
		/// </summary>
		/// <returns>A collection of all ProjectStatuss</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectStatus> SelectAll()
		{
			System.Collections.Generic.List<BusinessEntities.ProjectStatus> projectstatuss = new System.Collections.Generic.List<BusinessEntities.ProjectStatus>();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);

				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projectstatuss.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projectstatuss);
		} // SelectAll

		/// <summary>
		/// Gets an ProjectStatus by passed id
		/// </summary>
		/// <param name="id">ID of the ProjectStatus to get</param>
		/// <returns>A single ProjectStatus whose ID is like id</returns>
		public static BusinessEntities.ProjectStatus SelectById(int id)
		{
			BusinessEntities.ProjectStatus projectstatu = new BusinessEntities.ProjectStatus();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "ID", id);

				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				// If more than one row matches, each one overwrites the last, so the last row read
				// is returned.
				while (reader.Read())
				{
					projectstatu = ToObject(reader);
				}
			} // using

			// A new ProjectStatus keeps its default ID when no row was read. That default is what
			// makes this test fail and return null.
			if (projectstatu.ID > 0)
			{
				return LoadObject(projectstatu);
			}
			else
			{
				return null;
			}
		} // SelectById

		/// <summary>
		/// Gets a collection of ProjectStatuss by fieldName
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="value">Value to add</param>
		/// <returns>A collection of ProjectStatuss</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectStatus> SelectBy(BusinessEntities.Constants.ProjectStatusFields fieldName, object value)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectStatus> projectstatus = new System.Collections.Generic.List<BusinessEntities.ProjectStatus>();

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
					" WHERE " + fieldName.ToString() + " = @value";

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				// The parameter is named "@value" with the prefix, while the other methods pass
				// names without "@". Both forms must be accepted by AddParameter for the SQL
				// placeholder to bind.
				AddParameter(cmd, "@value", value);
				conn.Open();
				System.Data.IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					projectstatus.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projectstatus);
		}// SelectBy(fieldName, value)

		/// <summary>
		/// Gets a collection of ProjectStatuss by fieldName
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="operatorType">Expression Operator</param>
		/// <param name="value">Value to add</param>
		/// <returns>A collection of ProjectStatuss</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectStatus> SelectBy(BusinessEntities.Constants.ProjectStatusFields fieldName, string operatorType, object value)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectStatus> projectstatus = new System.Collections.Generic.List<BusinessEntities.ProjectStatus>();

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
					projectstatus.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projectstatus);
		}// SelectBy(fieldName, operatorType, value)

		/// <summary>
		/// Gets a collection of ProjectStatuss by fieldName ordered by sortField
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="value">Value to add</param>
		/// <param name="sortField">Field Name to sort by</param>
		/// <returns>A collection of ProjectStatuss</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectStatus> SelectBy(BusinessEntities.Constants.ProjectStatusFields fieldName, object value, BusinessEntities.Constants.ProjectStatusFields sortField)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectStatus> projectstatus = new System.Collections.Generic.List<BusinessEntities.ProjectStatus>();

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
					projectstatus.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projectstatus);
		}// SelectBy(fieldName, value, sortField)

		/// <summary>
		/// Gets a collection of ProjectStatuss by fieldName ordered by sortField
		/// </summary>
		/// <param name="fieldName">Field Name to perform search expression</param>
		/// <param name="operatorType">Expression Operator</param>
		/// <param name="value">Value to add</param>
		/// <param name="sortField">Field Name to sort by</param>
		/// <returns>A collection of ProjectStatuss</returns>
		public static System.Collections.Generic.List<BusinessEntities.ProjectStatus> SelectBy(BusinessEntities.Constants.ProjectStatusFields fieldName, string operatorType, object value, BusinessEntities.Constants.ProjectStatusFields sortField)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectStatus> projectstatus = new System.Collections.Generic.List<BusinessEntities.ProjectStatus>();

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
					projectstatus.Add(ToObject(reader));
				}

			} // using

			return LoadObjects(projectstatus);
		}// SelectBy(fieldName, operatorType, value, sortField)

		/// <summary>
		/// Inserts an ProjectStatus
		/// </summary>
		/// <param name="projectstatu">ProjectStatus to insert</param>
		/// <returns>True if operation is successful, otherwise false.</returns>
		public static bool Insert(ref BusinessEntities.ProjectStatus projectstatu)
		{
			int result = 0;

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "INSERT INTO " + _tableName +
						" (" + _ID + ", " + _StatusCode + ", " + _Description + ", " + _IsActive + ", " + _OpenProjectsList + ", " + _BackColor1 + ", " + _BackColor2 + ", " + _ForeColor + ", " + _Font + ", " + _FontStyle + ") " +
						"VALUES (@ID, @StatusCode, @Description, @IsActive, @OpenProjectsList, @BackColor1, @BackColor2, @ForeColor, @Font, @FontStyle);";

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "ID", projectstatu.ID);
				AddParameter(cmd, "StatusCode", projectstatu.StatusCode);
				AddParameter(cmd, "Description", projectstatu.Description);
				AddParameter(cmd, "IsActive", projectstatu.IsActive);
				AddParameter(cmd, "OpenProjectsList", projectstatu.OpenProjectsList);
				AddParameter(cmd, "BackColor1", projectstatu.BackColor1);
				AddParameter(cmd, "BackColor2", projectstatu.BackColor2);
				AddParameter(cmd, "ForeColor", projectstatu.ForeColor);
				AddParameter(cmd, "Font", projectstatu.Font);
				AddParameter(cmd, "FontStyle", projectstatu.FontStyle);

				// The ID parameter is read back after execution. Because it is an input parameter,
				// the value copied to projectstatu.ID is the same ID that was sent.
				System.Data.IDataParameter outID = (System.Data.IDataParameter)(cmd.Parameters["ID"]);
				conn.Open();
				result = cmd.ExecuteNonQuery();

				#region Variable Assignments

				// The cast requires the parameter value to be a boxed int. Any other type throws
				// InvalidCastException here, after the row has already been inserted.
				projectstatu.ID = (int)outID.Value;

				#endregion

			} // using

			// Returns true only when the database reports at least one affected row.
			return (result > 0);
		} // Insert

		/// <summary>
		/// Updates an existing ProjectStatus
		/// </summary>
		/// <param name="projectstatu">ProjectStatus to update. The ID must be set</param>
		/// <returns>True if operation is successful, otherwise false.</returns>
		public static bool Update(BusinessEntities.ProjectStatus projectstatu)
		{
			int result = 0;

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName +
						" SET " + _StatusCode + "=@StatusCode, " + _Description + "=@Description, " + _IsActive + "=@IsActive, " + _OpenProjectsList + "=@OpenProjectsList, " + _BackColor1 + "=@BackColor1, " + _BackColor2 + "=@BackColor2, " + _ForeColor + "=@ForeColor, " + _Font + "=@Font, " + _FontStyle + "=@FontStyle " +
						"WHERE " + _ID + "=@ID";

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "ID", projectstatu.ID);
				AddParameter(cmd, "StatusCode", projectstatu.StatusCode);
				AddParameter(cmd, "Description", projectstatu.Description);
				AddParameter(cmd, "IsActive", projectstatu.IsActive);
				AddParameter(cmd, "OpenProjectsList", projectstatu.OpenProjectsList);
				AddParameter(cmd, "BackColor1", projectstatu.BackColor1);
				AddParameter(cmd, "BackColor2", projectstatu.BackColor2);
				AddParameter(cmd, "ForeColor", projectstatu.ForeColor);
				AddParameter(cmd, "Font", projectstatu.Font);
				AddParameter(cmd, "FontStyle", projectstatu.FontStyle);

				conn.Open();
				result = cmd.ExecuteNonQuery();

			} // using

			return (result > 0);
		} // Update

		/// <summary>
		/// Deletes a ProjectStatus
		/// </summary>
		/// <param name="projectstatu">ProjectStatus to delete</param>
		/// <returns>True if operation is successful, otherwise false.</returns>
		public static bool Delete(BusinessEntities.ProjectStatus projectstatu)
		{
			int result = 0;

			using (System.Data.IDbConnection conn = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				System.Data.IDbCommand cmd = DataConnection.Command(conn, sql);
				AddParameter(cmd, "ID", projectstatu.ID);

				conn.Open();
				result = cmd.ExecuteNonQuery();

			} // using

			return (result > 0);
		} // Delete

		/// <summary>
		/// Returns the comparison operator if it is one of the supported SQL operators
		/// </summary>
		/// <param name="operatorType">Expression Operator</param>
		/// <returns>The operator text to place in the SQL statement</returns>
		private static string CheckOperator(string operatorType)
		{
			string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
			switch (op)
			{
				case "=":
				case "<>":
				case "!=":
				case "<":
				case ">":
				case "<=":
				case ">=":
				case "LIKE":
				case "NOT LIKE":
					return op;
			}
			throw new System.ArgumentException("Unsupported operator.", "operatorType");
		} // CheckOperator

		#endregion
		#region -   Hydrators   -

		/// <summary>
		/// Hydrates an object from a data source
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>An object of T from the data source</returns>
		private static BusinessEntities.ProjectStatus ToObject(System.Data.IDataReader reader)
		{
			BusinessEntities.ProjectStatus obj = new BusinessEntities.ProjectStatus();

			#region Initialize Object

			obj.ID = int.Parse(reader[_ID].ToString());
			if (reader[_StatusCode] != System.DBNull.Value) { obj.StatusCode = reader[_StatusCode].ToString(); };
			if (reader[_Description] != System.DBNull.Value) { obj.Description = reader[_Description].ToString(); };
			// bool.Parse accepts only "True" or "False" text, ignoring case. A bit column read as
			// Boolean converts to this form, but a numeric 0 or 1 would throw.
			if (reader[_IsActive] != System.DBNull.Value) { obj.IsActive = bool.Parse(reader[_IsActive].ToString()); };
			if (reader[_OpenProjectsList] != System.DBNull.Value) { obj.OpenProjectsList = bool.Parse(reader[_OpenProjectsList].ToString()); };
			if (reader[_BackColor1] != System.DBNull.Value) { obj.BackColor1 = reader[_BackColor1].ToString(); };
			if (reader[_BackColor2] != System.DBNull.Value) { obj.BackColor2 = reader[_BackColor2].ToString(); };
			if (reader[_ForeColor] != System.DBNull.Value) { obj.ForeColor = reader[_ForeColor].ToString(); };
			if (reader[_Font] != System.DBNull.Value) { obj.Font = reader[_Font].ToString(); };
			if (reader[_FontStyle] != System.DBNull.Value) { obj.FontStyle = reader[_FontStyle].ToString(); };

			#endregion

			return obj;
		} // ToObject

		/// <summary>
		/// Loads an ProjectStatus
		/// </summary>
		/// <param name="projectstatu">ProjectStatus to load</param>
		/// <returns>A completely loaded ProjectStatus</returns>
		private static BusinessEntities.ProjectStatus LoadObject(BusinessEntities.ProjectStatus projectstatu)
		{
			BusinessEntities.ProjectStatus obj = projectstatu;

			#region Load Dependent Objects

			#endregion

			return obj;
		} // LoadObject

		/// <summary>
		/// Loads a collection of ProjectStatus
		/// </summary>
		/// <param name="projectstatus">A collection of ProjectStatus to load</param>
		/// <returns>A completely loaded collection of projectstatus</returns>
		private static System.Collections.Generic.List<BusinessEntities.ProjectStatus> LoadObjects(System.Collections.Generic.List<BusinessEntities.ProjectStatus> projectstatus)
		{
			System.Collections.Generic.List<BusinessEntities.ProjectStatus> objects = new System.Collections.Generic.List<BusinessEntities.ProjectStatus>();

			foreach (BusinessEntities.ProjectStatus projectstatu in projectstatus)
			{
				objects.Add(LoadObject(projectstatu));
			} // foreach

			return objects;
		} // LoadObjects

		#endregion

	} // ProjectStatus
} // NorlaVio.DataAccessLayer
