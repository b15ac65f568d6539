/*
 * Maps rows of the Projects table to Project objects and back, using ADO.NET interfaces. Every
 * public method gets its own connection from DataConnection inside a using block, builds SQL from
 * the column-name fields, binds values through AddParameter and runs one command. On reads, each
 * row goes through ToObject, and the single object or the list then goes through LoadObject or
 * LoadObjects before it is returned, so no open reader leaves this class. On writes, the method
 * returns true when the database reports at least one affected row, and Insert also writes the new
 * identity back into the caller's Project.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Has only static members, so callers never create an instance, and each call is independent,
	/// with no state kept between calls apart from the fixed name fields below.
	/// </summary>
	public class Projects : DataAccessObject
	{
		/// <summary>
		/// Table and column names used both to build SQL text and to look up reader columns, so a
		/// change here affects every query and every read in this class at once.
		/// </summary>
		private static string _tableName = "Projects";
		private static string _ID = "ID";
		private static string _ProjectNum = "ProjectNum";
		private static string _ProjectName = "ProjectName";
		private static string _OldProjectNum = "OldProjectNum";
		private static string _Status = "Status";
		private static string _DateRaised = "DateRaised";
		private static string _Description = "Description";
		private static string _TypeID = "TypeID";
		private static string _ClientID = "ClientID";
		private static string _ContactName = "ContactName";
		private static string _SiteID = "SiteID";
		private static string _PurchaseOrder = "PurchaseOrder";
		private static string _POValue = "POValue";
		private static string _PODate = "PODate";
		private static string _Supervisor = "Supervisor";
		private static string _TargetCompletion = "TargetCompletion";
		private static string _FinishDate = "FinishDate";
		private static string _LabourChargeRate = "LabourChargeRate";
		private static string _EquipChargeRate = "EquipChargeRate";
		private static string _StoreID = "StoreID";
		private static string _LabourTotal = "LabourTotal";
		private static string _EquipTotal = "EquipTotal";
		private static string _MaterialsTotal = "MaterialsTotal";
		private static string _AccommodationTotal = "AccommodationTotal";
		private static string _TravelTotal = "TravelTotal";
		/// <summary>
		/// The value is spelled Mealstotal, and that spelling is what goes into the INSERT and
		/// UPDATE column lists and into the reader lookup in ToObject.
		/// </summary>
		private static string _MealsTotal = "Mealstotal";
		private static string _AllTotal = "AllTotal";
		private static string _InkFieldEmail = "InkFieldEmail";
		private static string _Comments = "Comments";
		private static string _GLCode = "GLCode";

		/// <summary>
		/// Returns every row of the table as Project objects, in whatever order the database yields
		/// them, since the query has no ORDER BY; an empty table gives an empty list, never null.
		/// </summary>
		public static List<Project> SelectAll()
		{
			List<Project> objs = new List<Project>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(cn, sql);
				cn.Open();

				// The reader is drained fully before the using block disposes the connection, so
				// all rows are in memory when LoadObjects runs.
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					objs.Add(ToObject(reader));
				}
			}
			return LoadObjects(objs);
		}

		/// <summary>
		/// Looks up one project by primary key and returns null when nothing usable is found.
		/// </summary>
		public static Project SelectById(int id)
		{
			Project project = new Project();
			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(cn, sql);
				
				AddParameter(cmd, "ID", id);
				cn.Open();

				IDataReader reader = cmd.ExecuteReader();

				// Each row read replaces project, so if several rows matched, the last one would
				// win; with no rows, project stays the instance created above.
				while (reader.Read())
				{
					project = ToObject(reader);
				}
			}
			// A positive ID is the only test of success, so both a row whose ID reads as zero or
			// negative and a fresh Project whose ID is not positive lead to null.
			if (project.ID > 0)
				return LoadObject(project);
			else
				return null;
		}

		
		public static List<Project> SelectBy(Constants.ProjectFields fieldName, object value)
		{
			List<Project> objs = new List<Project>();

			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql =
					"SELECT * FROM " + _tableName + " WHERE " + 
					fieldName.ToString() + " = @value";

				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					objs.Add(ToObject(reader));
				}
			}
			return LoadObjects(objs);
		}

		
		public static List<Project> SelectBy(Constants.ProjectFields fieldName, string operatorType, object value)
		{
			List<Project> objs = new List<Project>();

			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql =
					"SELECT * FROM " + _tableName + " WHERE " +
					fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					objs.Add(ToObject(reader));
				}
			}
			return LoadObjects(objs);
		}

		
		/// <summary>
		/// An equality filter with results ordered by the ToString() text of sortField; no
		/// direction is given, so SQL's default ascending order applies.
		/// </summary>
		public static List<Project> SelectBy(Constants.ProjectFields fieldName, object value, Constants.ProjectFields sortField)
		{
			List<Project> objs = new List<Project>();

			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql =
					"SELECT * FROM " + _tableName + " WHERE " +
					fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					objs.Add(ToObject(reader));
				}
			}
			return LoadObjects(objs);
		}

		
		public static List<Project> SelectBy(Constants.ProjectFields fieldName, string operatorType, object value, Constants.ProjectFields sortField)
		{
			List<Project> objs = new List<Project>();

			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql =
					"SELECT * FROM " + _tableName + " WHERE " +
					fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" +
					" ORDER BY " + sortField.ToString();

				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					objs.Add(ToObject(reader));
				}
			}
			return LoadObjects(objs);
		}
		
		/// <summary>
		/// Inserts every column except ID and, through the ref parameter, stores the generated
		/// identity in the caller's Project.
		/// </summary>
		public static bool Insert(ref Project project)
		{
			int returnValue = 0;

			using (IDbConnection cn = DataConnection.Connection())
			{
				// The column list and the VALUES list must stay in the same order, because SQL
				// pairs them by position; GLCode comes before Comments in both. SET @ID =
				// SCOPE_IDENTITY() runs in the same batch and scope as the INSERT, so it picks up
				// the identity of that row.
				string sql = "INSERT INTO " + _tableName +
					" (" + _ProjectNum + ", " + _ProjectName + ", " +
					_OldProjectNum + ", " + _DateRaised + ", " +
					_Description + ", " + _Status + ", " + _TypeID + ", " +
					_ClientID + ", " + _ContactName + ", " + _SiteID + ", " +
					_PurchaseOrder + ", " + _POValue + ", " + _PODate + ", " +
					_Supervisor + ", " + _TargetCompletion + ", " + _FinishDate + ", " +
					_LabourChargeRate + ", " + _EquipChargeRate + ", " + _StoreID + ", " +
					_LabourTotal + ", " + _EquipTotal + ", " + _MaterialsTotal + ", " +
					_AccommodationTotal + ", " + _TravelTotal + ", " + _MealsTotal + ", " +
					_AllTotal + ", " + _InkFieldEmail + ", " + _GLCode + ", " + _Comments +

					") VALUES (@ProjectNum, @ProjectName, @OldProjectNum, @DateRaised,"+
					" @Description, @Status, @TypeID, @ClientID, @ContactName, @SiteID,"+
					" @PurchaseOrder, @POValue, @PODate, @Supervisor, @TargetCompletion, "+
					" @FinishDate, @LabourChargeRate, @EquipChargeRate, @StoreID, @LabourTotal, "+
					" @EquipTotal, @MaterialsTotal, @AccommodationTotal, @TravelTotal, @MealsTotal, "+
					" @AllTotal, @InkFieldEmail, @GLCode, @Comments"+
					") SET @ID = SCOPE_IDENTITY();";

				IDbCommand cmd = DataConnection.Command(cn, sql);

				AddParameter(cmd, "ProjectNum", project.ProjectNum);
				AddParameter(cmd, "ProjectName", project.ProjectName);
				AddParameter(cmd, "OldProjectNum", project.OldProjectNum);
				AddParameter(cmd, "DateRaised", project.DateRaised);
				AddParameter(cmd, "Description", project.Description);
				AddParameter(cmd, "Status", project.Status);
				AddParameter(cmd, "TypeID", project.TypeID);
				AddParameter(cmd, "ClientID", project.ClientID);
				AddParameter(cmd, "ContactName", project.ContactName);
				AddParameter(cmd, "SiteID", project.SiteID);
				AddParameter(cmd, "PurchaseOrder", project.PurchaseOrder);
				AddParameter(cmd, "POValue", project.POValue);
				AddParameter(cmd, "PODate", project.PODate);
				AddParameter(cmd, "Supervisor", project.Supervisor);
				AddParameter(cmd, "TargetCompletion", project.TargetCompletion);
				AddParameter(cmd, "FinishDate", project.FinishDate);
				AddParameter(cmd, "LabourChargeRate", project.LabourChargeRate);
				AddParameter(cmd, "EquipChargeRate", project.EquipChargeRate);
				AddParameter(cmd, "StoreID", project.StoreID);
				AddParameter(cmd, "LabourTotal", project.LabourTotal);
				AddParameter(cmd, "EquipTotal", project.EquipTotal);
				AddParameter(cmd, "MaterialsTotal", project.MaterialsTotal);
				AddParameter(cmd, "AccommodationTotal", project.AccommodationTotal);
				AddParameter(cmd, "TravelTotal", project.TravelTotal);
				AddParameter(cmd, "MealsTotal", project.MealsTotal);
				AddParameter(cmd, "AllTotal", project.AllTotal);
				AddParameter(cmd, "InkFieldEmail", project.InkFieldEmail);
				AddParameter(cmd, "GLCode", project.GLCode);
				AddParameter(cmd, "Comments", project.Comments);		
				
				// ID is declared as an Int32 output parameter and fetched back from the command's
				// collection, so that its value can be read after the command has run.
				AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idParam = (IDataParameter)cmd.Parameters["ID"];

				cn.Open();
				returnValue = cmd.ExecuteNonQuery();
				// Output parameter values are filled in only once ExecuteNonQuery has run, which
				// is why this read comes after it.
				project.ID = (int)idParam.Value;
			}
			// ExecuteNonQuery counts the rows affected by the INSERT, so a successful single
			// insert gives 1 and therefore true.
			return returnValue > 0;
		}
		
		/// <summary>
		/// Overwrites every column of the row matching project.ID with the object's current values,
		/// so any property left at its default is written as that default; returns false when no
		/// row has that ID.
		/// </summary>
		public static bool Update(Project project)
		{
			int returnValue = 0;

			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName +
					" SET " + _ProjectNum + "=@ProjectNum, " + _ProjectName + "=@ProjectName, " +
					_OldProjectNum + "=@OldProjectNum, " + _DateRaised + "=@DateRaised, " +
					_Description + "=@Description, " + _Status + "=@Status, " + _TypeID + "=@TypeID, " +
					_ClientID + "=@ClientID, " + _ContactName + "=@ContactName, " + _SiteID + "=@SiteID, " +
					_PurchaseOrder + "=@PurchaseOrder, " + _POValue + "=@POValue, " + _PODate + "=@PODate, " +
					_Supervisor + "=@Supervisor, " + _TargetCompletion + "=@TargetCompletion, " + 
					_FinishDate + "=@FinishDate, " + _LabourChargeRate + "=@LabourChargeRate, " + 
					_EquipChargeRate + "=@EquipChargeRate, " + _StoreID + "=@StoreID, " + _LabourTotal + "=@LabourTotal, " +
					_EquipTotal + "=@EquipTotal, " + _MaterialsTotal + "=@MaterialsTotal, " +
					_AccommodationTotal + "=@AccommodationTotal, " + _TravelTotal + "=@TravelTotal, " +
					_MealsTotal + "=@MealsTotal, " + _AllTotal + "=@AllTotal, " + _InkFieldEmail + "=@InkFieldEmail, " +
					_GLCode + "=@GLCode, " + _Comments + "=@Comments "+
					" WHERE " + _ID + "=@ID";

				IDbCommand cmd = DataConnection.Command(cn, sql);

				AddParameter(cmd, "ID", project.ID);
				AddParameter(cmd, "ProjectNum", project.ProjectNum);
				AddParameter(cmd, "ProjectName", project.ProjectName);
				AddParameter(cmd, "OldProjectNum", project.OldProjectNum);
				AddParameter(cmd, "DateRaised", project.DateRaised);
				AddParameter(cmd, "Description", project.Description);
				AddParameter(cmd, "Status", project.Status);
				AddParameter(cmd, "TypeID", project.TypeID);
				AddParameter(cmd, "ClientID", project.ClientID);
				AddParameter(cmd, "ContactName", project.ContactName);
				AddParameter(cmd, "SiteID", project.SiteID);
				AddParameter(cmd, "PurchaseOrder", project.PurchaseOrder);
				AddParameter(cmd, "POValue", project.POValue);
				AddParameter(cmd, "PODate", project.PODate);
				AddParameter(cmd, "Supervisor", project.Supervisor);
				AddParameter(cmd, "TargetCompletion", project.TargetCompletion);
				AddParameter(cmd, "FinishDate", project.FinishDate);
				AddParameter(cmd, "LabourChargeRate", project.LabourChargeRate);
				AddParameter(cmd, "EquipChargeRate", project.EquipChargeRate);
				AddParameter(cmd, "StoreID", project.StoreID);
				AddParameter(cmd, "LabourTotal", project.LabourTotal);
				AddParameter(cmd, "EquipTotal", project.EquipTotal);
				AddParameter(cmd, "MaterialsTotal", project.MaterialsTotal);
				AddParameter(cmd, "AccommodationTotal", project.AccommodationTotal);
				AddParameter(cmd, "TravelTotal", project.TravelTotal);
				AddParameter(cmd, "MealsTotal", project.MealsTotal);
				AddParameter(cmd, "AllTotal", project.AllTotal);
				AddParameter(cmd, "InkFieldEmail", project.InkFieldEmail);
				AddParameter(cmd, "GLCode", project.GLCode);
				AddParameter(cmd, "Comments", project.Comments);					
				
				// The connection is opened only after the command and all its parameters are
				// prepared, so it stays open just for the single ExecuteNonQuery.
				cn.Open();
				returnValue = cmd.ExecuteNonQuery();
			}
			return returnValue > 0;
		}
		
		/// <summary>
		/// Only project.ID is used and the other properties are ignored; false means no row had
		/// that ID.
		/// </summary>
		public static bool Delete(Project project)
		{
			int returnValue = 0;
			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "ID", project.ID);
				cn.Open();
				returnValue = cmd.ExecuteNonQuery();
			}
			return returnValue > 0;
		}
		/// <summary>
		/// Removes every row of the table; on a table that is already empty, the affected count is
		/// 0 and the method returns false even though nothing failed.
		/// </summary>
		public static bool DeleteAll()
		{
			int returnValue = 0;
			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0}", _tableName);
				IDbCommand cmd = DataConnection.Command(cn, sql);
				cn.Open();
				returnValue = cmd.ExecuteNonQuery();
			}
			return returnValue > 0;
		}
				
		/// <summary>
		/// Builds a Project from the reader's current row. ID is parsed without a DBNull check,
		/// while every other column is tested for DBNull first and, if null, left at the value a
		/// new Project already has.
		/// </summary>
		private static Project ToObject(IDataReader reader)
		{
			Project project = new Project();
			project.ID = int.Parse(reader[_ID].ToString());
			if (reader[_ProjectNum] != System.DBNull.Value)
				project.ProjectNum = reader[_ProjectNum].ToString();
			if (reader[_ProjectName] != System.DBNull.Value)
				project.ProjectName = reader[_ProjectName].ToString();
			if (reader[_OldProjectNum] != System.DBNull.Value)
				project.OldProjectNum = reader[_OldProjectNum].ToString();
			// Dates, integers and decimals go through ToString() and back through Parse, both
			// under the current culture, so the value round-trips; for example, a decimal 1250.50
			// becomes the text 1250.50 and parses back to 1250.50m.
			if (reader[_DateRaised] != System.DBNull.Value)
				project.DateRaised = DateTime.Parse(reader[_DateRaised].ToString());
			if (reader[_Description] != System.DBNull.Value)
				project.Description = reader[_Description].ToString();
			if (reader[_Status] != System.DBNull.Value)
				project.Status = int.Parse(reader[_Status].ToString());
			if (reader[_TypeID] != System.DBNull.Value)
				project.TypeID = int.Parse(reader[_TypeID].ToString());
			if (reader[_ClientID] != System.DBNull.Value)
				project.ClientID = int.Parse(reader[_ClientID].ToString());
			// ContactName is read with int.Parse, so the column's text must be an integer, or the
			// parse throws.
			if (reader[_ContactName] != System.DBNull.Value)
				project.ContactName = int.Parse(reader[_ContactName].ToString());
			if (reader[_SiteID] != System.DBNull.Value)
				project.SiteID = int.Parse(reader[_SiteID].ToString());
			if (reader[_PurchaseOrder] != System.DBNull.Value)
				project.PurchaseOrder = reader[_PurchaseOrder].ToString();
			if (reader[_POValue] != System.DBNull.Value)
				project.POValue = decimal.Parse(reader[_POValue].ToString());
			if (reader[_PODate] != System.DBNull.Value)
				project.PODate = DateTime.Parse(reader[_PODate].ToString());
			if (reader[_Supervisor] != System.DBNull.Value)
				project.Supervisor = int.Parse(reader[_Supervisor].ToString());
			if (reader[_TargetCompletion] != System.DBNull.Value)
				project.TargetCompletion = DateTime.Parse(reader[_TargetCompletion].ToString());
			if (reader[_FinishDate] != System.DBNull.Value)
				project.FinishDate = DateTime.Parse(reader[_FinishDate].ToString());
			// Both charge rates are parsed as int, so their column text must have no fractional
			// part, or int.Parse throws a FormatException.
			if (reader[_LabourChargeRate] != System.DBNull.Value)
				project.LabourChargeRate = int.Parse(reader[_LabourChargeRate].ToString());
			if (reader[_EquipChargeRate] != System.DBNull.Value)
				project.EquipChargeRate = int.Parse(reader[_EquipChargeRate].ToString());
			if (reader[_StoreID] != System.DBNull.Value)
				project.StoreID = int.Parse(reader[_StoreID].ToString());
			if (reader[_LabourTotal] != System.DBNull.Value)
				project.LabourTotal = decimal.Parse(reader[_LabourTotal].ToString());
			if (reader[_EquipTotal] != System.DBNull.Value)
				project.EquipTotal = decimal.Parse(reader[_EquipTotal].ToString());
			if (reader[_MaterialsTotal] != System.DBNull.Value)
				project.MaterialsTotal = decimal.Parse(reader[_MaterialsTotal].ToString());
			if (reader[_AccommodationTotal] != System.DBNull.Value)
				project.AccommodationTotal = decimal.Parse(reader[_AccommodationTotal].ToString());
			if (reader[_TravelTotal] != System.DBNull.Value)
				project.TravelTotal = decimal.Parse(reader[_TravelTotal].ToString());
			if (reader[_MealsTotal] != System.DBNull.Value)
				project.MealsTotal = decimal.Parse(reader[_MealsTotal].ToString());
			if (reader[_AllTotal] != System.DBNull.Value)
				project.AllTotal = decimal.Parse(reader[_AllTotal].ToString());
			if (reader[_InkFieldEmail] != System.DBNull.Value)
				project.InkFieldEmail = reader[_InkFieldEmail].ToString();
			if (reader[_GLCode] != System.DBNull.Value)
				project.GLCode = int.Parse(reader[_GLCode].ToString());
			if (reader[_Comments] != System.DBNull.Value)
				project.Comments = reader[_Comments].ToString();	
			return project;
		}

		
		/// <summary>
		/// Returns the same instance it receives; every read path sends its results through here,
		/// so loading logic added here would apply to SelectById and to all list queries alike.
		/// </summary>
		private static Project LoadObject(Project project)
		{
			return project;
		}

		/// <summary>
		/// Builds a new list holding the result of LoadObject for each project, in the original
		/// order; an empty input gives an empty list.
		/// </summary>
		private static List<Project> LoadObjects(List<Project> projects)
		{
			List<Project> objs = new List<Project>();
			foreach (Project obj in projects)
			{
				objs.Add(LoadObject(obj));
			}
			return objs;
		}
	}
}
