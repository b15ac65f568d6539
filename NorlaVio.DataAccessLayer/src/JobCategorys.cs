/*
 * Reads and writes rows of the JobCategory table as JobCategory objects, with Description and an
 * integer JobType beside the ID key. Every public method is static and self-contained: it gets a
 * connection from DataConnection, opens it inside a using block, composes SQL from the static
 * names, binds values with AddParameter, and executes. Query results are built row by row in
 * ToObject, then copied into a new list by LoadObjects. The SelectBy overloads take column names
 * from the JobCategoryFields enum, so its member names must match the table's columns. No state
 * carries over between calls.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class JobCategorys : DataAccessObject
	{
		/// <summary>
		/// These names feed both the SQL text and the reader lookups in ToObject, so the column
		/// names here must match the actual columns for either to work.
		/// </summary>
		private static string _tableName = "JobCategory";
		private static string _ID = "ID";
		private static string _Description = "Description";
		private static string _JobType = "JobType";

		public JobCategorys()
		{
		}

		/// <summary>
		/// Returns all JobCategory rows with no ORDER BY, so the order is whatever the database
		/// returns. An empty table gives an empty list.
		/// </summary>
		public static List<JobCategory> SelectAll()
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(con, sql);

				con.Open();

				// The reader is fully drained inside the using block, because it depends on the
				// connection that block disposes.
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

		/// <summary>
		/// Fetches a single category by key and returns null when no row with a positive ID came
		/// back.
		/// </summary>
		public static JobCategory SelectById(int id)
		{
            var jobcategory = new JobCategory();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "ID", id);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();
				// Each row read replaces the previous result, so duplicate matches leave the last
				// one. With zero rows, the default-constructed JobCategory remains.
				while (reader.Read())
				{
					jobcategory = ToObject(reader);
				}
			}

            // An ID of zero or below is treated as not found and becomes null. For the unfilled
            // instance, the result depends on the ID a new JobCategory starts with.
            return jobcategory.ID > 0 ? LoadObject(jobcategory) : null;
		}

		public static List<JobCategory> SelectBy(Constants.JobCategoryFields fieldName, object value)
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @" + "value";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

		/// <summary>
		/// Same single-column filter, but the operator comes from the caller and is placed in the
		/// SQL after passing through CheckOperator.
		/// </summary>
		public static List<JobCategory> SelectBy(Constants.JobCategoryFields fieldName, string operatorType, object value)
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @" + "value";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

		public static List<JobCategory> SelectBy(Constants.JobCategoryFields fieldName1, string operatorType1, object value1, Constants.JobCategoryFields fieldName2, string operatorType2, object value2) 
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +  " @" + "value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) +  " @" + "value2";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

		/// <summary>
		/// The caller's joinOperand is written into the SQL between the two conditions exactly as
		/// passed. For example, OR returns rows meeting either condition.
		/// </summary>
		public static List<JobCategory> SelectBy(Constants.JobCategoryFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.JobCategoryFields fieldName2, string operatorType2, object value2) 
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +  " @" + "value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) +  " @" + "value2";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

		/// <summary>
		/// Takes three conditions with two caller-given join words and no parentheses, so SQL
		/// precedence decides the grouping. With x OR y AND z, the AND pair is evaluated first.
		/// </summary>
		public static List<JobCategory> SelectBy(Constants.JobCategoryFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.JobCategoryFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.JobCategoryFields fieldName3, string operatorType3, object value3) 
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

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
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

		/// <summary>
		/// Equality filter followed by ORDER BY sortField. No direction is given, so rows come back
		/// ascending.
		/// </summary>
		public static List<JobCategory> SelectBy(Constants.JobCategoryFields fieldName, object value, Constants.JobCategoryFields sortField)
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @" + "value ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

		/// <summary>
		/// Filters with a caller-chosen operator and sorts ascending on sortField.
		/// </summary>
		public static List<JobCategory> SelectBy(Constants.JobCategoryFields fieldName, string operatorType, object value, Constants.JobCategoryFields sortField)
		{
			List<JobCategory> jobcategorys = new List<JobCategory>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @" + "value" +  " ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "@value", value);

				con.Open();

				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
					jobcategorys.Add(ToObject(reader));
			}

			return LoadObjects(jobcategorys);
		}

        /// <summary>
        /// Inserts Description and JobType. The key is generated by the database and assigned to
        /// jobcategory.ID afterwards.
        /// </summary>
        public static bool Insert(ref JobCategory jobcategory)
        {
            int ret = 0;

            using (IDbConnection con = DataConnection.Connection())
            {
                // The batch runs the INSERT and then captures the new key with SCOPE_IDENTITY,
                // which is limited to the current scope and so returns this insert's key.
                string sql = "INSERT INTO " + _tableName + " (" + _Description + ", " + _JobType + ") VALUES (@Description, @JobType) " + 
               "SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "Description", jobcategory.Description);
                AddParameter(cmd, "JobType", jobcategory.JobType);
                // The ID output parameter carries the generated key back out of the batch. It is
                // declared as Int32 with no input value.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter is held so its Value can be read after ExecuteNonQuery, because
                // output values are only available once the command has run.
                var newId = (IDataParameter)cmd.Parameters["ID"];

                con.Open();

                // Only the INSERT adds to the affected count, so a count of 1 signals success.
                ret = cmd.ExecuteNonQuery();            

                // The unboxing cast needs an int in Value and throws if the output was not set.
                jobcategory.ID = (int)newId.Value;
            
            }

            return ret > 0;
        }

		/// <summary>
		/// Rewrites Description and JobType on the row whose ID equals the object's ID. If no such
		/// row exists, zero rows change and the method returns false.
		/// </summary>
		public static bool Update(JobCategory jobcategory)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _JobType + "=@JobType WHERE " + _ID + "=@ID";
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "ID", jobcategory.ID);
				AddParameter(cmd, "Description", jobcategory.Description);
				AddParameter(cmd, "JobType", jobcategory.JobType); 

				con.Open();

				ret = cmd.ExecuteNonQuery();
			}

			return ret > 0;
		}

		/// <summary>
		/// Deletes by ID only; Description and JobType are not consulted. It returns false when the
		/// ID matched nothing.
		/// </summary>
		public static bool Delete(JobCategory jobcategory)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(con, sql);

				AddParameter(cmd, "ID", jobcategory.ID);

				con.Open();

				ret = cmd.ExecuteNonQuery();
			}

			return ret > 0;
		}

		/// <summary>
		/// Deletes every JobCategory row. It returns false when there was nothing to delete.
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
		/// Turns the current reader row into a JobCategory. ID must be non-null, because DBNull
		/// gives empty text and int.Parse throws on it. Nullable columns keep the property default
		/// when they hold DBNull.
		/// </summary>
		private static JobCategory ToObject(IDataReader reader)
		{
            var jobcategory = new JobCategory
            {
                ID = int.Parse(reader[_ID].ToString())
            };

            if (reader[_Description] != System.DBNull.Value)
				jobcategory.Description = reader[_Description].ToString();

			// JobType is parsed from its text: a stored 3 becomes "3" and then 3 again. Text that
			// is not an integer throws.
			if (reader[_JobType] != System.DBNull.Value)
				jobcategory.JobType = int.Parse(reader[_JobType].ToString());


			return jobcategory;
		}

		/// <summary>
		/// Every select method passes its results through this; it hands back the same object
		/// untouched.
		/// </summary>
		private static JobCategory LoadObject(JobCategory jobcategory)
		{
			return jobcategory;
		}

		/// <summary>
		/// Builds a fresh list of the same objects in the original order, each routed through
		/// LoadObject. An empty list stays empty.
		/// </summary>
		private static List<JobCategory> LoadObjects(List<JobCategory> jobcategorys)
		{
            var objs = new List<JobCategory>();
            foreach (var jobcategory in jobcategorys)
            {
                objs.Add(LoadObject(jobcategory));
            }
            
            return objs;
		}
	}
}
