/*
 * Reads and writes rows of the Equipment table in SQL Server, turning each row into an Equipment
 * object and each object back into a row. Every public method takes the same path: get a
 * connection from DataConnection, build the SQL text from the static column-name strings, bind the
 * values with AddParameter, open the connection, then run the command and read or count rows
 * before the using block disposes the connection. Full-row reads go through ToObject. Partial
 * reads go through ToObjectReduced and PropertySet. Every Equipment result passes through
 * LoadObject or LoadObjects before it is returned. Caller-supplied operators, join words and
 * column lists pass through CheckOperator, CheckJoinOperand or QuoteFieldList before they reach
 * the SQL text.
 */
using System;
using System.Data;
using System.Collections;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Reflection;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Static data access for the Equipment table. Each method opens its own connection, runs one
	/// command, and disposes the connection when done.
	/// </summary>
	public class Equipments : DataAccessObject
	{
		#region Field Name Constants

		/// <summary>
		/// These constants must match the database column names exactly. Reads, inserts and updates
		/// all build their SQL and reader lookups from them.
		/// </summary>
		static string _tableName = "Equipment";
		/// <summary>
		/// The identity column. SelectById, Update and Delete use it in their WHERE clause, and
		/// Insert fills it from SCOPE_IDENTITY. ToObject reads it without a DBNull check. It is not
		/// in the Insert column list, because the database assigns it.
		/// </summary>
		static string _ID = "ID";
		static string _ParentID = "ParentID";
		/// <summary>
		/// SelectByCode uses this column as its lookup key, comparing the whole value with "=".
		/// </summary>
		static string _PlantID = "PlantID";
		static string _SerialNum = "SerialNum";
		static string _CustomerID = "CustomerID";
        /// <summary>
        /// ToObject parses this column with int.Parse, so the column must hold whole numbers that
        /// the current culture can parse.
        /// </summary>
        static string _ClientID = "ClientID";
        static string _Descrip = "Descrip";
		static string _Brand = "Brand";
		static string _Model = "Model";
        static string _EquipStatus = "EquipStatus";
        static string _EquipType = "EquipType";
        static string _EquipCategory = "EquipCategory";
        static string _EquipGroup = "EquipGroup";
        static string _Capacity = "Capacity";
        static string _ShiftProductionTarget = "ShiftProductionTarget";
        static string _YearProductionTarget = "YearProductionTarget";
        static string _ShiftHourTarget = "ShiftHourTarget";
        static string _YearHourTarget = "YearHourTarget";
        static string _Location = "Location";
        static string _Department = "Department";
        /// <summary>
        /// This column is read as a bool through bool.Parse, like Active, IncludeInReports,
        /// IncludeInProjectAssets, IsVehicle and InstallCheckList.
        /// </summary>
        static string _EquipBookmark = "EquipBookmark";
        /// <summary>
        /// This column is read as text, not parsed as a number, so any value stored in it comes
        /// back unchanged as a string.
        /// </summary>
        static string _YearManufactured = "YearManufactured";
        static string _AcquireDate = "AcquireDate";
        static string _DestroyDate = "DestroyDate";
        static string _PurchaseValue = "PurchaseValue";
        static string _SaleValue = "SaleValue";
        static string _GLCode = "GLCode";
        static string _CostCentre = "CostCentre";
        static string _SubAccount = "SubAccount";
        static string _Active = "Active";
        static string _IncludeInReports = "IncludeInReports";
        static string _IncludeInProjectAssets = "IncludeInProjectAssets";
        static string _IsVehicle = "IsVehicle";
        static string _SupplierCode = "SupplierCode";
        static string _SupplierInvoice = "SupplierInvoice";
        static string _SupplierInvDate = "SupplierInvDate";
        static string _WarrantyDuration = "WarrantyDuration";
        static string _WarrantyExpireDate = "WarrantyExpireDate";
        static string _WarrantyType = "WarrantyType";
        static string _LastJobNum = "LastJobNum";
		static string _LastContact = "LastContact";
		static string _NextContact = "NextContact";
		static string _InspectionDate = "InspectionDate";
        static string _CertificationDate = "CertificationDate";
        static string _InsuranceDate = "InsuranceDate";
        static string _TestDate = "TestDate";
        static string _PermitDate = "PermitDate";
        static string _ComplianceDate = "ComplianceDate";
        static string _ServiceDate = "ServiceDate";
        static string _LastServiced = "LastServiced";
        static string _RegoDate = "RegoDate";
        static string _RegoNum = "RegoNum";
        /// <summary>
        /// The spelling here must match both the database column and the Equipment property of the
        /// same name. ToObject, Insert and Update all use this constant.
        /// </summary>
        static string _Longtitude = "Longtitude";
        /// <summary>
        /// SelectByLatLong writes the literal "Latitude" into its SQL text instead of using this
        /// constant, so a column rename has to change both places.
        /// </summary>
        static string _Latitude = "Latitude";
        static string _VIN = "VIN";
        static string _EngineNum = "EngineNum";
        static string _CurrentHours = "CurrentHours";
        static string _CurrentKilometres = "CurrentKilometres";
        static string _MaintIntervalMonth = "MaintIntervalMonth";
        static string _MaintIntervalHours = "MaintIntervalHours";
        static string _MaintIntervalKilometres = "MaintIntervalKilometres";
        /// <summary>
        /// ToObject parses this column with DateTime.Parse, while the next two LastServiced columns
        /// are parsed as decimals.
        /// </summary>
        static string _LastServicedMonths = "LastServicedMonths";
        static string _LastServicedHours = "LastServicedHours"; 
        static string _LastServicedKilometres = "LastServicedKilometres";
        static string _ChargeRate1 = "ChargeRate1";
        static string _ChargeRate2 = "ChargeRate2";
        static string _ChargeRate3 = "ChargeRate3";
        static string _ChargeRate4 = "ChargeRate4";
        static string _ChargeRate5 = "ChargeRate5";
        static string _ChargeRate6 = "ChargeRate6";
        static string _ChargeRate7 = "ChargeRate7";
        static string _ChargeRate8 = "ChargeRate8";
        static string _WeightGross = "WeightGross";
        static string _WeightTare = "WeightTare";
        static string _HeightMin = "HeightMin";
        static string _HeightMax = "HeightMax";
        static string _WidthMin = "WidthMin";
        static string _WidthMax = "WidthMax";
        static string _LengthMin = "LengthMin";
        static string _LengthMax = "LengthMax";
        static string _IssuedTo = "IssuedTo";
        static string _TotalCosts = "TotalCosts";
        static string _TotalSales = "TotalSales";
        static string _Address = "Address";
        static string _Suburb = "Suburb";
        static string _State = "State";
        static string _PostCode = "PostCode";
        static string _InstallCheckList = "InstallCheckList";
        static string _Notes = "Notes";
        static string _Comments = "Comments";
        /// <summary>
        /// Insert and Update send UpdateUser and Updated exactly as they are on the object. Nothing
        /// in this class stamps them, so the caller sets them before writing.
        /// </summary>
        static string _UpdateUser = "UpdateUser";
		static string _Updated = "Updated";
		/// <summary>
		/// Photo bytes are sent as DbType.Binary and read back by casting the column to byte[], so
		/// the column must hold binary data.
		/// </summary>
		static string _Photo = "Photo";
		
		#endregion

		#region Public Methods
		
		/// <summary>
		/// Loads every row with all columns. Each row goes through ToObject, so ToObject's column
		/// expectations apply to every row.
		/// </summary>
		public static List<Equipment> SelectAll()
		{
			// The list starts empty, so a table with no rows produces an empty list rather than
			// null.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// SELECT * returns every column, which ToObject needs. ToObject looks columns up
				// by name, and if the result set lacks any name it asks for, the lookup throws.
				string sql = "SELECT * FROM " + _tableName;
				
				// Each method creates its command on the connection while it is still closed,
				// binds the parameters, and opens the connection only just before it runs the
				// command.
				IDbCommand command = DataConnection.Command(conn, sql);
				
				conn.Open();
				
				// The reader depends on the open connection, so every row must be consumed inside
				// this using block. Once the block ends, the connection is disposed.
				IDataReader reader = command.ExecuteReader();
				
				// Each call to Read moves to the next row. The loop ends when Read returns false,
				// and with no rows the loop body never runs.
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			// The connection has already been disposed here, so the list is built only from rows
			// that were read before it closed.
			return LoadObjects(equipments);
		}
		/// <summary>
		/// Loads only the columns named in fieldList. Each record comes from ToObjectReduced, so
		/// any property not in the list keeps its default value.
		/// </summary>
		public static List<Equipment> SelectSomeFields(string fieldList)
		{
			// Rows in this list carry only the requested columns. Every other property keeps
			// whatever the Equipment constructor gave it.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The column list is bracketed before it goes into the SQL text. For example, "ID,
				// PlantID" becomes "SELECT [ID], [PlantID] FROM Equipment".
				string sql = "SELECT " + QuoteFieldList(fieldList) + " FROM " + _tableName;
				IDbCommand command = DataConnection.Command(conn, sql);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					// The unquoted fieldList is passed on, but ToObjectReduced maps values by the
					// column names the reader reports, so the bracketed query and the plain list
					// still line up.
					equipments.Add(ToObjectReduced(reader, fieldList));
				}
			}
			
			return LoadObjects(equipments);
		}
		
		/// <summary>
		/// Select a Equipment.
		/// </summary>
		/// <param></param>
		/// <returns>A Equipment object.</returns>
		public static Equipment SelectById(int id)
		{
			// If no row is read, this freshly constructed object is what reaches the ID check
			// below.
			Equipment equipment = new Equipment();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This builds "SELECT * FROM Equipment WHERE ID=@ID". The id is bound through a
				// parameter, never pasted into the text.
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				
				IDbCommand command = DataConnection.Command(conn, sql);
				AddParameter(command, "ID", id);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				// The loop overwrites equipment on every row, so if more than one row came back,
				// the last one read is the one kept.
				while (reader.Read())
				{
					equipment = ToObject(reader);
				}
			}
			
			// A real row always has a positive identity, so an ID of 0 means nothing was read.
			if (equipment.ID > 0)
				return LoadObject(equipment);
			else 
				return null;
		}
		
		/// <summary>
		/// Select a Equipment for Code.
		/// </summary>
		/// <param></param>
		/// <returns>A Equipment object.</returns>
		public static Equipment SelectByCode(string code)
		{
			// SelectByCode repeats the SelectById pattern, keyed on PlantID instead of ID.
			Equipment equipment = new Equipment();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This builds "SELECT * FROM Equipment WHERE PlantID=@PlantID". The code string is
				// bound as a parameter, and the comparison is for equality, not a pattern match.
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@PlantID", _tableName, _PlantID);
				
				IDbCommand command = DataConnection.Command(conn, sql);
				AddParameter(command, "PlantID", code);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					// If several rows share the same PlantID, each one replaces the last, and only
					// the final row read is returned.
					equipment = ToObject(reader);
				}
			}
			
			// A code with no matching row returns null, because the constructed object is returned
			// only when its ID is positive.
			if (equipment.ID > 0)
				return LoadObject(equipment);
			else 
				return null;
		}

		/// <summary>
		/// Select Objects by field Name.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName</param>
		/// <param>object value.</param>
		/// <returns>A Equipment object list</returns>
		public static List<Equipment> SelectBy(Constants.EquipmentFields fieldName, object value)
		{
			// This overload filters on a single column with equality and returns every matching
			// row, or an empty list when none match.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The column name comes from the enum member's name through ToString, so member
				// names must match column names exactly. A member named PlantID would give "SELECT
				// * FROM Equipment WHERE PlantID = @value".
				string sql = "SELECT * FROM " + _tableName 
					+ " WHERE " + fieldName.ToString()
					+ " = @value";
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				// The value is sent as a parameter whatever its type. The database compares it
				// with the column, so the value's type must be comparable with the column's type.
				AddParameter(command, "@value", value);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);
		}
		
		/// <summary>
		/// Select Objects by field Name and operator.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName</param>
		/// <param>Constants.EquipmentFields. operatorType</param>
		/// <param>object value.</param>
		/// <returns>A Equipment object list</returns>
		public static List<Equipment> SelectBy(Constants.EquipmentFields fieldName , string operatorType, object value)
		{
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// CheckOperator runs while this string is built, so an unsupported operator throws
				// before the connection is opened. For example, Capacity with "<=" gives "WHERE
				// Capacity <= @value".
				string sql = "SELECT * FROM " + _tableName
					+ " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value", value);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);
		}
		
		/// <summary>
		/// Select Objects that have a field like value.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName</param>
		/// <param>object value.</param>
		/// <returns>A Equipment object list</returns>
		public static List<Equipment> SelectLike(Constants.EquipmentFields fieldName, object value)
		{
			// SelectLike matches rows where the chosen column contains the value anywhere in its
			// text.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The pattern is supplied through @value, so the SQL text is always "WHERE
				// <column> LIKE @value".
				string sql = "SELECT * FROM " + _tableName 
					+ " WHERE " + fieldName.ToString() + " LIKE @value";
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				// The value is wrapped in % on both sides. For example, "ex" becomes "%ex%" and
				// matches "Excavator" only if the column's collation ignores case. A null value
				// concatenates as empty and gives "%%", which matches every non-null value.
				AddParameter(command, "@value", "%" + value + "%");
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);
		}
		/// <summary>
		/// Select Objects by field Name and operator.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName</param>
		/// <param>Constants.EquipmentFields. operatorType</param>
		/// <param>object value.</param>
		/// <returns>A Equipment object list</returns>
		public static List<Equipment> SelectDynamic(string select, 
			Constants.EquipmentFields fieldName1 , string operatorType1, object value1, 
			Constants.EquipmentFields fieldName2, string operatorType2, object value2)
		{
			// SelectDynamic combines a chosen column list with two conditions that are always
			// joined with AND.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// For example, select "PlantID, Brand" with Active "=" true and EquipType "=" 2
				// gives "SELECT [PlantID], [Brand] FROM Equipment WHERE Active = @value1 AND
				// EquipType = @value2".
				string sql = "SELECT " + QuoteFieldList(select) + " FROM " + _tableName
					+ " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " 
						+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					// Because only the selected columns come back, these rows are built by
					// ToObjectReduced. ToObject would throw looking for columns that are absent.
					equipments.Add(ToObjectReduced(reader, select));
				}
			}
			
			return LoadObjects(equipments);
		}
				
		
		/// <summary>
		/// Select Equipments by field Name and operator.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName1</param>
		/// <param>Constants.EquipmentFields. operatorType1</param>
		/// <param>object value1.</param>
		/// <param>Constants.EquipmentFields. fieldName2</param>
		/// <param>Constants.EquipmentFields. operatorType2</param>
		/// <param>object value2.</param>
		/// <returns>A list Equipment objects.</returns>
		public static List<Equipment> SelectBy(Constants.EquipmentFields fieldName1 , string operatorType1, object value1, Constants.EquipmentFields fieldName2, string operatorType2, object value2)
		{
			// This overload takes two conditions with their own operators and always joins them
			// with AND.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Both operators are checked before the command exists. value1 is bound to @value1
				// and value2 to @value2, matching their positions in the WHERE clause.
				string sql = "SELECT * FROM " + _tableName
					+ " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " 
						+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);
		}
		/// <summary>
		/// Select Equipments by field Name and operator.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName1</param>
		/// <param>Constants.EquipmentFields. operatorType1</param>
		/// <param>object value1.</param>
		/// <param>Constants.EquipmentFields. fieldName2</param>
		/// <param>Constants.EquipmentFields. operatorType2</param>
		/// <param>object value2.</param>
		/// <returns>A list Equipment objects.</returns>
		public static List<Equipment> SelectBy(Constants.EquipmentFields fieldName1 , string operatorType1, object value1, string joinOperand, Constants.EquipmentFields fieldName2, string operatorType2, object value2)
		{
			// This overload lets the caller choose how the two conditions are joined, through
			// joinOperand.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// For example, Active "=" true, "or", EquipType "=" 3 gives "WHERE Active =
				// @value1  or EquipType = @value2". The extra space before the join word has no
				// effect on the query.
				string sql = "SELECT * FROM " + _tableName
					+ " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + CheckJoinOperand(joinOperand) + " " 
						+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);
		}

		/// <summary>
		/// Select Equipments by field Name and operator.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName1</param>
		/// <param>Constants.EquipmentFields. operatorType1</param>
		/// <param>object value1.</param>
		/// <param>Constants.EquipmentFields. fieldName2</param>
		/// <param>Constants.EquipmentFields. operatorType2</param>
		/// <param>object value2.</param>
		/// <returns>A list Equipment objects.</returns>
		public static List<Equipment> SelectBy(Constants.EquipmentFields fieldName1 , string operatorType1, object value1,
			string joinOperand1, Constants.EquipmentFields fieldName2, string operatorType2, object value2, 
			string joinOperand2, Constants.EquipmentFields fieldName3, string operatorType3, object value3)
		{
			// This overload takes three conditions with two caller-chosen join words between them.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// No brackets are added, so normal SQL precedence applies and AND binds tighter
				// than OR. Conditions a, b and c joined as "OR" then "AND" are evaluated as a OR
				// (b AND c).
				string sql = "SELECT * FROM " + _tableName
					+ " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + CheckJoinOperand(joinOperand1) + " " 
						+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + CheckJoinOperand(joinOperand2) + " " 
							+ fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				AddParameter(command, "@value3", value3);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);
		}
		
		
		/// <summary>
		/// Matches on the latitude prefix only, using LIKE value1 + '%'. For example, "-33.8"
		/// matches "-33.86". If several rows match, the last one read is returned. If none matches,
		/// null is returned.
		/// </summary>
		public static Equipment SelectByLatLong(string value1, string value2)
		{
			// If no row has a matching latitude prefix, this constructed object fails the ID check
			// below and null is returned.
			Equipment equipment = new Equipment();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The % wildcard is appended inside SQL, not in C#. For example, value1 "-33.8"
				// becomes the pattern "-33.8%".
				string sql = "SELECT * FROM " + _tableName 
					+ " WHERE Latitude LIKE @value1 + '%'";
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipment = ToObject(reader);
				}
			}
			
			if (equipment.ID > 0)
				return LoadObject(equipment);
			else 
				return null;
		}		
		
		/// <summary>
		/// Select Objects by field Name.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName</param>
		/// <param>object value.</param>
		/// <returns>A Entitities.Equipment object list</returns>
		public static List<Equipment> SelectBy(Constants.EquipmentFields fieldName, object value, 
			Constants.EquipmentFields sortField)
		{
			// This overload is the single-column equality filter with its results sorted.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// ORDER BY takes the enum member name as the column and gives no direction, so
				// rows come back in ascending order, SQL's default. For example, EquipType =
				// @value ORDER BY PlantID.
				string sql = "SELECT * FROM " + _tableName 
					+ " WHERE " + fieldName.ToString()
					+ " = @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value", value);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);
		}
		
		/// <summary>
		/// Select Objects by field Name and operator.
		/// </summary>
		/// <param>Constants.EquipmentFields. fieldName</param>
		/// <param>Constants.EquipmentFields. operatorType</param>
		/// <param>object value.</param>
		/// <returns>A Equipment object list</returns>
		public static List<Equipment> SelectBy(Constants.EquipmentFields fieldName , string operatorType, object value, Constants.EquipmentFields sortField)
		{
			// This overload adds a checked operator to the sorted single-column query.
			List<Equipment> equipments = new List<Equipment>();
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Only the operator is validated. The sort column comes from the enum name, the
				// same as the filter column.
				string sql = "SELECT * FROM " + _tableName
					+ " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(conn, sql);
				
				AddParameter(command, "@value", value);
				
				conn.Open();
				
				IDataReader reader = command.ExecuteReader();
				
				while (reader.Read())
				{
					equipments.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipments);

		}

		/// <summary>
		/// Insert a Equipment.
		/// </summary>
		/// <param>A Equipment object.</param>
		/// <returns>True = Insert successful.false = Insert unsuccessful.</returns>
		public static bool Insert(ref Equipment equipment)
		{
			
			// rowsAffected stays 0 if ExecuteNonQuery reports no rows. That makes the method
			// return false.
			int rowsAffected = 0;
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// SET @ID = SCOPE_IDENTITY() returns the identity created by this insert only. It
				// is not affected by identities created in triggers or by other sessions.
				string sql =
					"INSERT INTO " + _tableName +
						" (" + _ParentID + ", " +
					  _PlantID + ", " +
					  _SerialNum + ", " +
					  _CustomerID + ", " +
				      _ClientID + ", " +
				      _Descrip + ", " +
					  _Brand + ", " +
					  _Model + ", " +
					  _EquipStatus + ", " +
				      _EquipType + ", " +
				      _EquipCategory + ", " +
				      _EquipGroup + ", " +
				      _Capacity + ", " +
				      _ShiftProductionTarget + ", " +
				      _YearProductionTarget + ", " +
				      _ShiftHourTarget + ", " +
				      _YearHourTarget + ", " +
				      _Location + ", " +
					_Department + ", " +
				      _EquipBookmark + ", " +
					_YearManufactured + ", " +
				      _AcquireDate + ", " +
				      _DestroyDate + ", " +
				      _PurchaseValue + ", " +
				      _SaleValue + ", " +
				      _GLCode + ", " +
				      _CostCentre + ", " +
				      _SubAccount + ", " +
				      _Active + ", " + 
				      _IncludeInReports + ", " +
				      _IncludeInProjectAssets + ", " +
				      _IsVehicle + ", " +
				      _SupplierCode + ", " +
				      _SupplierInvoice + ", " +
				      _SupplierInvDate + ", " +
				      _WarrantyDuration + ", " +
				      _WarrantyExpireDate + ", " +
				      _WarrantyType + ", " +
				      _LastJobNum + ", " +
					  _LastContact + ", " +
					  _NextContact + ", " +
				      _InspectionDate + ", " +
				      _CertificationDate + ", " +
					_InsuranceDate + ", " +
				      _TestDate + ", " +
				      _ComplianceDate + ", " +
				      _ServiceDate + ", " +
				      _LastServiced + ", " +
			 	      _Longtitude + ", " +
				      _Latitude + ", " +
				      _Notes + ", " +
				_UpdateUser + ", " +
				      _Updated + ", " +
				      _Photo + ", " +

				      _VIN + ", " +
			          _EngineNum + ", " +
				      _RegoDate + ", " +
				      _PermitDate + ", " +

				      _RegoNum + ", " +
				      _CurrentHours + ", " +
				      _CurrentKilometres + ", " +
				      _MaintIntervalMonth + ", " +
				      _MaintIntervalHours + ", " +
				      _MaintIntervalKilometres + ", " +
				      _LastServicedMonths + ", " +
				      _LastServicedHours + ", " +
				      _LastServicedKilometres + ", " +
				      _ChargeRate1 + ", " +
				      _ChargeRate2 + ", " +
				      _ChargeRate3 + ", " +
				      _ChargeRate4 + ", " +
				      _ChargeRate5 + ", " +
				      _ChargeRate6 + ", " +
				      _ChargeRate7 + ", " +
				      _ChargeRate8 + ", " +
				      _WeightGross + ", " +
				      _WeightTare + ", " +
				      _HeightMin + ", " +
				      _HeightMax + ", " +
				      _WidthMin + ", " +
				      _WidthMax + ", " +
				      _LengthMin + ", " +
				      _LengthMax + ", " +
				      _IssuedTo + ", " +
				      _TotalCosts + ", " +
				      _TotalSales + ", " +

				      _Address + ", " +
				      _Suburb + ", " +
				      _State + ", " +
				      _PostCode + ", " +
				      _Comments + ", " +
				      _InstallCheckList + 
						") VALUES (@ParentID, @PlantID, @SerialNum, @CustomerID, @ClientID, @Descrip, @Brand, @Model, @EquipStatus, @EquipType, @EquipCategory, @EquipGroup, @Capacity, @ShiftProductionTarget, @YearProductionTarget, @ShiftHourTarget, @YearHourTarget, @Location, @Department, @EquipBookmark, @YearManufactured, @AcquireDate, @DestroyDate, @PurchaseValue, @SaleValue, @GLCode, @CostCentre, @SubAccount, @Active, @IncludeInReports, @IncludeInProjectAssets, @IsVehicle, @SupplierCode, @SupplierInvoice, @SupplierInvDate, @WarrantyDuration, @WarrantyExpireDate, @WarrantyType, @LastJobNum, @LastContact, @NextContact, @InspectionDate, @CertificationDate, @InsuranceDate, @TestDate, @ComplianceDate, @ServiceDate, @LastServiced, @Longtitude, @Latitude, @Notes, @UpdateUser, @Updated, @Photo, @VIN, @EngineNum, @RegoDate, @PermitDate, @RegoNum, @CurrentHours, @CurrentKilometres, @MaintIntervalMonth, @MaintIntervalHours,@MaintIntervalKilometres, @LastServicedMonths, @LastServicedHours, @LastServicedKilometres, @ChargeRate1, @ChargeRate2, @ChargeRate3, @ChargeRate4, @ChargeRate5, @ChargeRate6, @ChargeRate7, @ChargeRate8, @WeightGross, @WeightTare, @HeightMin, @HeightMax, @WidthMin, @WidthMax, @LengthMin, @LengthMax, @IssuedTo, @TotalCosts, @TotalSales, @Address, @Suburb, @State, @PostCode, @Comments, @InstallCheckList) SET @ID = SCOPE_IDENTITY();";
				// The column list and the VALUES list match by position, not by name. Adding or
				// removing a column means changing both lists at the same spot, plus adding or
				// removing the matching AddParameter call.
				IDbCommand command = DataConnection.Command(conn, sql);
				
				// Each parameter name matches a placeholder in the VALUES list. The calls may come
				// in any order, because they are bound by name.
				AddParameter(command, "ParentID", equipment.ParentID);
				AddParameter(command, "PlantID", equipment.PlantID);
				AddParameter(command, "SerialNum", equipment.SerialNum);
				AddParameter(command, "CustomerID", equipment.CustomerID);
			    AddParameter(command, "ClientID", equipment.ClientID);
			    AddParameter(command, "Descrip", equipment.Descrip);
				AddParameter(command, "Brand", equipment.Brand);
				AddParameter(command, "Model", equipment.Model);
			    AddParameter(command, "EquipStatus", equipment.EquipStatus);
			    AddParameter(command, "EquipType", equipment.EquipType);
			    AddParameter(command, "EquipCategory", equipment.EquipCategory);
			    AddParameter(command, "EquipGroup", equipment.EquipGroup);
			    AddParameter(command, "Capacity", equipment.Capacity);
			    AddParameter(command, "ShiftProductionTarget", equipment.ShiftProductionTarget);
			    AddParameter(command, "YearProductionTarget", equipment.YearProductionTarget);
			    AddParameter(command, "ShiftHourTarget", equipment.ShiftHourTarget);
			    AddParameter(command, "YearHourTarget", equipment.YearHourTarget);
			    AddParameter(command, "Location", equipment.Location);
				AddParameter(command, "Department", equipment.Department);
			    AddParameter(command, "EquipBookmark", equipment.EquipBookmark);
				AddParameter(command, "YearManufactured", equipment.YearManufactured);
			    AddParameter(command, "AcquireDate", equipment.AcquireDate);
			    AddParameter(command, "DestroyDate", equipment.DestroyDate);
			    AddParameter(command, "PurchaseValue", equipment.PurchaseValue);
			    AddParameter(command, "SaleValue", equipment.SaleValue);
			    AddParameter(command, "GLCode", equipment.GLCode);
			    AddParameter(command, "CostCentre", equipment.CostCentre);
			     AddParameter(command, "SubAccount", equipment.SubAccount);
			    AddParameter(command, "Active", equipment.Active);
			     AddParameter(command, "IncludeInReports", equipment.IncludeInReports);
			    AddParameter(command, "IncludeInProjectAssets", equipment.IncludeInProjectAssets);
			    AddParameter(command, "IsVehicle", equipment.IsVehicle);
			    AddParameter(command, "SupplierCode", equipment.SupplierCode);
			    AddParameter(command, "SupplierInvoice", equipment.SupplierInvoice);
			    AddParameter(command, "SupplierInvDate", equipment.SupplierInvDate);
			    AddParameter(command, "WarrantyDuration", equipment.WarrantyDuration);
			    AddParameter(command, "WarrantyExpireDate", equipment.WarrantyExpireDate);
			    AddParameter(command, "WarrantyType", equipment.WarrantyType);
			    AddParameter(command, "LastJobNum", equipment.LastJobNum);
				AddParameter(command, "LastContact", equipment.LastContact);
				AddParameter(command, "NextContact", equipment.NextContact);
			    AddParameter(command, "InspectionDate", equipment.InspectionDate);
			    AddParameter(command, "CertificationDate", equipment.CertificationDate);
				AddParameter(command, "InsuranceDate", equipment.InsuranceDate);
			    AddParameter(command, "TestDate", equipment.TestDate);
			    AddParameter(command, "ComplianceDate", equipment.ComplianceDate);
			    AddParameter(command, "ServiceDate", equipment.ServiceDate);
			    AddParameter(command, "LastServiced", equipment.LastServiced);
			 	AddParameter(command, "Longtitude", equipment.Longtitude);
			    AddParameter(command, "Latitude", equipment.Latitude);
			    AddParameter(command, "Notes", equipment.Notes);
			AddParameter(command, "UpdateUser", equipment.UpdateUser);
			    AddParameter(command, "Updated", equipment.Updated);
			    // The photo is bound as binary so the image column gets bytes and not a string.
			    AddParameter(command, "Photo", imageToByteArray(equipment.Photo), DbType.Binary);

			    AddParameter(command, "VIN", equipment.VIN);
			    AddParameter(command, "EngineNum", equipment.EngineNum);
			    AddParameter(command, "RegoDate", equipment.RegoDate);
			    // PermitDate is listed in the SQL after RegoDate, and its parameter is added here
			    // to match that placeholder.
			    AddParameter(command, "PermitDate", equipment.PermitDate);

			    AddParameter(command, "RegoNum", equipment.RegoNum);
			    AddParameter(command, "CurrentHours", equipment.CurrentHours);
			    AddParameter(command, "CurrentKilometres", equipment.CurrentKilometres);
			    AddParameter(command, "MaintIntervalMonth", equipment.MaintIntervalMonth);
			    AddParameter(command, "MaintIntervalHours", equipment.MaintIntervalHours);
			    AddParameter(command, "MaintIntervalKilometres", equipment.MaintIntervalKilometres);
			    AddParameter(command, "LastServicedMonths", equipment.LastServicedMonths);
			    AddParameter(command, "LastServicedHours", equipment.LastServicedHours);
			    AddParameter(command, "LastServicedKilometres", equipment.LastServicedKilometres);
			    AddParameter(command, "ChargeRate1", equipment.ChargeRate1);
			    AddParameter(command, "ChargeRate2", equipment.ChargeRate2);
			    AddParameter(command, "ChargeRate3", equipment.ChargeRate3);
			    AddParameter(command, "ChargeRate4", equipment.ChargeRate4);
			    AddParameter(command, "ChargeRate5", equipment.ChargeRate5);
			    AddParameter(command, "ChargeRate6", equipment.ChargeRate6);
			    AddParameter(command, "ChargeRate7", equipment.ChargeRate7);
			    AddParameter(command, "ChargeRate8", equipment.ChargeRate8);
			    AddParameter(command, "WeightGross", equipment.WeightGross);
			    AddParameter(command, "WeightTare", equipment.WeightTare);
			    AddParameter(command, "HeightMin", equipment.HeightMin);
			    AddParameter(command, "HeightMax", equipment.HeightMax);
			    AddParameter(command, "WidthMin", equipment.WidthMin);
			    AddParameter(command, "WidthMax", equipment.WidthMax);
			    AddParameter(command, "LengthMin", equipment.LengthMin);
			    AddParameter(command, "LengthMax", equipment.LengthMax);
			    AddParameter(command, "IssuedTo", equipment.IssuedTo);
			    AddParameter(command, "TotalCosts", equipment.TotalCosts);
			    AddParameter(command, "TotalSales", equipment.TotalSales);

			    AddParameter(command, "Address", equipment.Address);
			    AddParameter(command, "Suburb", equipment.Suburb);
			    AddParameter(command, "State", equipment.State);
			    AddParameter(command, "PostCode", equipment.PostCode);
				AddParameter(command, "Comments", equipment.Comments);
			    AddParameter(command, "InstallCheckList", equipment.InstallCheckList);
			    // Output parameter that receives the SCOPE_IDENTITY value after the command runs.
			    AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				
				// A reference to the output parameter is kept here so its value can be read once
				// ExecuteNonQuery has finished.
				IDataParameter parameter = (IDataParameter)command.Parameters["ID"];
				
				// The connection is opened only after every parameter is bound, including the
				// output parameter for ID.
				conn.Open();
				
				// A successful single-row insert reports 1. The trailing SET statement fills the
				// output parameter but does not add to the row count.
				rowsAffected = command.ExecuteNonQuery();
				
				// The cast expects the output to be filled with an int. A DBNull value would throw
				// here.
				equipment.ID = (int)parameter.Value;
			}
			
			// True means the insert reported at least one affected row, and by this point the new
			// identity has been written onto the passed object.
			return (rowsAffected > 0);
		}

		/// <summary>
		/// Update a  Equipment.
		/// </summary>
		/// <param>A Equipment object.</param>
		/// <returns>True = Update successful.False = Update unsuccessful.</returns>
		public static bool Update(Equipment equipment)
		{
			// Update rewrites every mapped column of the row from the object. Any property left at
			// its default overwrites the stored value.
			int rowsAffected = 0;
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The WHERE clause depends on equipment.ID, which usually comes from a select or
				// from Insert. An ID that matches no row leaves rowsAffected at 0, and the method
				// returns false.
				string sql = "UPDATE " + _tableName + " SET " +
					_ParentID + "=@ParentID, " +
					_PlantID + "=@PlantID, " +
					_SerialNum + "=@SerialNum, " +
					_CustomerID + "=@CustomerID, " +
				    _ClientID + "=@ClientID, " +
					_Descrip + "=@Descrip, " +
					_Brand + "=@Brand, " +
					_Model + "=@Model, " +
				    _EquipStatus + "=@EquipStatus, " +
				    _EquipType + "=@EquipType, " +
				    _EquipCategory + "=@EquipCategory, " +
				    _EquipGroup + "=@EquipGroup, " +
				    _Capacity + "=@Capacity, " +
				    _ShiftProductionTarget + "=@ShiftProductionTarget, " +
				    _YearProductionTarget + "=@YearProductionTarget, " +
				    _ShiftHourTarget + "=@ShiftHourTarget, " +
				    _YearHourTarget + "=@YearHourTarget, " +
				    _Location + "=@Location, " +
				    _Department + "=@Department, " +
				    _EquipBookmark + "=@EquipBookmark, " +
				    _YearManufactured + "=@YearManufactured, " +
				    _AcquireDate + "=@AcquireDate, " +
				    _DestroyDate + "=@DestroyDate, " +
				    _PurchaseValue + "=@PurchaseValue, " +
				    _SaleValue + "=@SaleValue, " +
				    _GLCode + "=@GLCode, " +
				    _CostCentre + "=@CostCentre, " +
				    _SubAccount + "=@SubAccount, " +
				    _Active + "=@Active, " +
				    _IncludeInReports + "=@IncludeInReports, " +
				    _IncludeInProjectAssets + "=@IncludeInProjectAssets, " +
				    _IsVehicle + "=@IsVehicle, " +
				    _SupplierCode + "=@SupplierCode, " +
				    _SupplierInvoice + "=@SupplierInvoice, " +
				    _SupplierInvDate + "=@SupplierInvDate, " +
				    _WarrantyDuration + "=@WarrantyDuration, " +
				    _WarrantyExpireDate + "=@WarrantyExpireDate, " +
				    _WarrantyType + "=@WarrantyType, " +
				    _LastJobNum + "=@LastJobNum, " +
					_LastContact + "=@LastContact, " +
					_NextContact + "=@NextContact, " +
				    _InspectionDate + "=@InspectionDate, " + 
				    _CertificationDate + "=@CertificationDate, " +
					_InsuranceDate + "=@InsuranceDate, " +
				    _TestDate + "=@TestDate, " +
				    _ComplianceDate +  "=@ComplianceDate, " +
				    _ServiceDate + "=@ServiceDate, " +
				    _LastServiced + "=@lastServiced, " +
					_Longtitude + "=@Longtitude, " +
				    _Latitude + "=@Latitude, " +
				    _Notes + "=@Notes, " +
					_UpdateUser + "=@UpdateUser, " +
				    _Updated + "=@Updated, " +
				    _Photo + "=@Photo, " +
				    _VIN + "=@VIN, " +
				    _EngineNum + "=@EngineNum, " +
				    _RegoDate + "=@RegoDate, " +
				    _PermitDate + "=@PermitDate, " +
				    _RegoNum + "=@RegoNum, " +
				    _CurrentHours + "=@CurrentHours, " +
				    _CurrentKilometres + "=@CurrentKilometres, " +
				    _MaintIntervalMonth + "=@MaintIntervalMonth, " +
				    _MaintIntervalHours + "=@MaintIntervalHours, " +
				    _MaintIntervalKilometres + "=@MaintIntervalKilometres, " +
				    _LastServicedMonths + "=@LastServicedMonths, " +
				    _LastServicedHours + "=@LastServicedHours, " +
				    _LastServicedKilometres + "=@LastServicedKilometres, " +
				    _ChargeRate1 + "=@ChargeRate1, " +
				    _ChargeRate2 + "=@ChargeRate2, " +
				    _ChargeRate3 + "=@ChargeRate3, " +
				    _ChargeRate4 + "=@ChargeRate4, " +
				    _ChargeRate5 + "=@ChargeRate5, " +
				    _ChargeRate6 + "=@ChargeRate6, " +
				    _ChargeRate7 + "=@ChargeRate7, " +
				    _ChargeRate8 + "=@ChargeRate8, " +
				    _WeightGross + "=@WeightGross, " +
				    _WeightTare + "=@WeightTare, " +
				    _HeightMin + "=@HeightMin, " +
				    _HeightMax + "=@HeightMax, " +
				    _WidthMin + "=@WidthMin, " +
				    _WidthMax + "=@WidthMax, " +
				    _LengthMin + "=@LengthMin, " +
				    _LengthMax + "=@LengthMax, " +
				    _IssuedTo + "=@IssuedTo," +
				    _TotalCosts + "=@TotalCosts, " +
				    _TotalSales + "=@TotalSales, " +
				    _Address + "=@Address, " +
				    _Suburb + "=@Suburb, " +
				    _State + "=@State, " +
				    _PostCode + "=@PostCode, " +
				    _Comments + "=@Comments, " +
				    _InstallCheckList + "=@InstallCheckList" +
					" WHERE " +
					_ID + "=@ID";
				
				// The same command shape is used for every update. There is no partial update, so
				// the caller must load the full object before changing it.
				IDbCommand command = DataConnection.Command(conn, sql); 
				
				// Every placeholder in the SET clause and the WHERE clause needs a matching
				// parameter here, or the command fails when it runs.
				AddParameter(command, "ID", equipment.ID);
				AddParameter(command, "ParentID", equipment.ParentID);
				AddParameter(command, "PlantID", equipment.PlantID);
				AddParameter(command, "SerialNum", equipment.SerialNum);
				AddParameter(command, "CustomerID", equipment.CustomerID);
			    AddParameter(command, "ClientID", equipment.ClientID);
			    AddParameter(command, "Descrip", equipment.Descrip);
				AddParameter(command, "Brand", equipment.Brand);
				AddParameter(command, "Model", equipment.Model);
			    AddParameter(command, "EquipStatus", equipment.EquipStatus);
			    AddParameter(command, "EquipType", equipment.EquipType);
			    AddParameter(command, "EquipCategory", equipment.EquipCategory);
			    AddParameter(command, "EquipGroup", equipment.EquipGroup);
			    AddParameter(command, "Capacity", equipment.Capacity);
			    AddParameter(command, "ShiftProductionTarget", equipment.ShiftProductionTarget);
			    AddParameter(command, "YearProductionTarget", equipment.YearProductionTarget);
			    AddParameter(command, "ShiftHourTarget", equipment.ShiftHourTarget);
			    AddParameter(command, "YearHourTarget", equipment.YearHourTarget);
			    AddParameter(command, "Location", equipment.Location);
			    AddParameter(command, "Department", equipment.Department);
			    AddParameter(command, "EquipBookmark", equipment.EquipBookmark);
			    AddParameter(command, "YearManufactured", equipment.YearManufactured);
			    AddParameter(command, "AcquireDate", equipment.AcquireDate);
			    AddParameter(command, "DestroyDate", equipment.DestroyDate);
			    AddParameter(command, "PurchaseValue", equipment.PurchaseValue);
			    AddParameter(command, "SaleValue", equipment.SaleValue);
			    AddParameter(command, "GLCode", equipment.GLCode);
			    AddParameter(command, "CostCentre", equipment.CostCentre);
			    AddParameter(command, "SubAccount", equipment.SubAccount);
			    AddParameter(command, "Active", equipment.Active);
			    AddParameter(command, "IncludeInReports", equipment.IncludeInReports);
			    AddParameter(command, "IncludeInProjectAssets", equipment.IncludeInProjectAssets);
			    AddParameter(command, "IsVehicle", equipment.IsVehicle);
			    AddParameter(command, "SupplierCode", equipment.SupplierCode);
			    AddParameter(command, "SupplierInvoice", equipment.SupplierInvoice);
			    AddParameter(command, "SupplierInvDate", equipment.SupplierInvDate);
			    AddParameter(command, "WarrantyDuration", equipment.WarrantyDuration);
			    AddParameter(command, "WarrantyExpireDate", equipment.WarrantyExpireDate);
			    AddParameter(command, "WarrantyType", equipment.WarrantyType);
			    AddParameter(command, "LastJobNum", equipment.LastJobNum);
				AddParameter(command, "LastContact", equipment.LastContact);
				AddParameter(command, "NextContact", equipment.NextContact);
				AddParameter(command, "InspectionDate", equipment.InspectionDate);
			    AddParameter(command, "CertificationDate", equipment.CertificationDate);
				AddParameter(command, "InsuranceDate", equipment.InsuranceDate);
			    AddParameter(command, "TestDate", equipment.TestDate);
			    AddParameter(command, "ComplianceDate", equipment.ComplianceDate);
			    AddParameter(command, "ServiceDate", equipment.ServiceDate);
			    AddParameter(command, "LastServiced", equipment.LastServiced);
			 	AddParameter(command, "Longtitude", equipment.Longtitude);
			    AddParameter(command, "Latitude", equipment.Latitude);
			    AddParameter(command, "Notes", equipment.Notes);
			    AddParameter(command, "UpdateUser", equipment.UpdateUser);
			    AddParameter(command, "Updated", equipment.Updated);
			    // The photo is bound as binary here too, so Update and Insert store the image
			    // bytes the same way.
			    AddParameter(command, "Photo", imageToByteArray(equipment.Photo), DbType.Binary);

			    AddParameter(command, "VIN", equipment.VIN);
			    AddParameter(command, "EngineNum", equipment.EngineNum);
			    AddParameter(command, "RegoDate", equipment.RegoDate);
			    AddParameter(command, "PermitDate", equipment.PermitDate);

			    AddParameter(command, "RegoNum", equipment.RegoNum);
			    AddParameter(command, "CurrentHours", equipment.CurrentHours);
			    AddParameter(command, "CurrentKilometres", equipment.CurrentKilometres);
			    AddParameter(command, "MaintIntervalMonth", equipment.MaintIntervalMonth);
			    AddParameter(command, "MaintIntervalHours", equipment.MaintIntervalHours);
			    AddParameter(command, "MaintIntervalKilometres", equipment.MaintIntervalKilometres);
			    AddParameter(command, "LastServicedMonths", equipment.LastServicedMonths);
			    AddParameter(command, "LastServicedHours", equipment.LastServicedHours);
			    AddParameter(command, "LastServicedKilometres", equipment.LastServicedKilometres);
			    AddParameter(command, "ChargeRate1", equipment.ChargeRate1);
			    AddParameter(command, "ChargeRate2", equipment.ChargeRate2);
			    AddParameter(command, "ChargeRate3", equipment.ChargeRate3);
			    AddParameter(command, "ChargeRate4", equipment.ChargeRate4);
			    AddParameter(command, "ChargeRate5", equipment.ChargeRate5);
			    AddParameter(command, "ChargeRate6", equipment.ChargeRate6);
			    AddParameter(command, "ChargeRate7", equipment.ChargeRate7);
			    AddParameter(command, "ChargeRate8", equipment.ChargeRate8);
			    AddParameter(command, "WeightGross", equipment.WeightGross);
			    AddParameter(command, "WeightTare", equipment.WeightTare);
			    AddParameter(command, "HeightMin", equipment.HeightMin);
			    AddParameter(command, "HeightMax", equipment.HeightMax);
			    AddParameter(command, "WidthMin", equipment.WidthMin);
			    AddParameter(command, "WidthMax", equipment.WidthMax);
			    AddParameter(command, "LengthMin", equipment.LengthMin);
			    AddParameter(command, "LengthMax", equipment.LengthMax);
			    AddParameter(command, "IssuedTo", equipment.IssuedTo);
			    AddParameter(command, "TotalCosts", equipment.TotalCosts);
			    AddParameter(command, "TotalSales", equipment.TotalSales);

			    AddParameter(command, "Address", equipment.Address);
			    AddParameter(command, "Suburb", equipment.Suburb);
			    AddParameter(command, "State", equipment.State);
			    AddParameter(command, "PostCode", equipment.PostCode);
				AddParameter(command, "Comments", equipment.Comments);
			    AddParameter(command, "InstallCheckList", equipment.InstallCheckList);
				
				conn.Open();
				
				// ExecuteNonQuery returns the number of rows the UPDATE touched. For an existing
				// ID this is normally 1.
				rowsAffected = command.ExecuteNonQuery();
			}
			
			// False means no row had this ID, so nothing was changed.
			return (rowsAffected > 0);
		}
			
		/// <summary>
		/// Delete an Equipment.
		/// </summary>
		/// <param>A Equipment object.</param>
		/// <returns>True = delete successful. false = delete unsuccessful.</returns>
		public static bool Delete(Equipment equipment)
		{
			// Only the ID of the passed object is used. Its other properties play no part in
			// choosing the row.
			int rowsAffected = 0;
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This builds "DELETE FROM Equipment WHERE ID=@ID".
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", 
					_tableName, _ID);
				
				IDbCommand command = DataConnection.Command(conn, sql);
				AddParameter(command, "ID", equipment.ID);
				
				conn.Open();
				
				rowsAffected = command.ExecuteNonQuery();
			}
			
			// Deleting an ID that is already gone returns false, because zero rows are affected.
			return (rowsAffected > 0);
		}
		
		/// <summary>
		/// Delete all Equipment.
		/// </summary>
		/// <param></param>
		/// <returns>True = Delete all successful.false = Delete all unsuccessful.</returns>
		public static bool DeleteAll()
		{
			// DeleteAll removes every row in one command, with no filter and no parameters.
			int rowsAffected = 0;
			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// There is no WHERE clause. On a table that is already empty, ExecuteNonQuery
				// returns 0 and the method reports false, even though the table is left in the
				// state the caller asked for.
				string sql = string.Format("DELETE FROM {0}", _tableName);
				IDbCommand command = DataConnection.Command(conn, sql);
				conn.Open();
				
				rowsAffected = command.ExecuteNonQuery();
			}
			
			// True only when at least one row was removed.
			return (rowsAffected > 0);
		}
        #endregion

		/// <summary>
		/// Brackets each name in a comma-separated column list so it is read as a single
		/// identifier. A "*" entry is passed through unchanged. For example, "PlantID, Brand"
		/// becomes "[PlantID], [Brand]".
		/// </summary>
		private static string QuoteFieldList(string fieldList)
		{
			// Splitting on commas means a name that itself contains a comma cannot be expressed.
			// For example, "ID,PlantID" yields two entries, "ID" and "PlantID".
			string[] names = fieldList.Split(',');
			for (int i = 0; i < names.Length; i++)
			{
				// Trim removes spaces around each entry, so " Brand" and "Brand" both become
				// "[Brand]".
				string name = names[i].Trim();
				// A closing bracket inside a name is doubled so it cannot end the bracketed
				// identifier early. For example, "a]b" becomes "[a]]b]".
				names[i] = name == "*" ? name : "[" + name.Replace("]", "]]") + "]";
			}
			// The entries are joined back with ", ". For example, "ID,PlantID" ends up as "[ID],
			// [PlantID]".
			return string.Join(", ", names);
		}

		/// <summary>
		/// Accepts only the comparison operators in the list below. Anything else throws
		/// ArgumentException before any SQL is built, so the operator text placed into the WHERE
		/// clause is always one of these.
		/// </summary>
		private static string CheckOperator(string operatorType)
		{
			// Runs of whitespace are collapsed to single spaces and the result is upper-cased
			// before the match. This lets "not   like" match "NOT LIKE". A null operator becomes
			// empty and fails the match.
			string op = string.Join(" ", (operatorType ?? string.Empty)
				.Split((char[])null, StringSplitOptions.RemoveEmptyEntries)).ToUpperInvariant();
			// The switch compares the normalised text. For example, "  like " becomes "LIKE" and
			// matches, and ">  =" becomes "> =", which matches nothing and falls through to the
			// throw.
			switch (op)
			{
				// Only these eleven forms are accepted after normalisation. Any other text,
				// including "IN", "BETWEEN" or "IS", is rejected.
				case "=": case "<>": case "!=": case "<": case ">": case "<=": case ">=":
				case "!<": case "!>": case "LIKE": case "NOT LIKE":
					// Returns the caller's original text, not the normalised form. The database
					// therefore receives the operator exactly as it was passed in.
					return operatorType;
			}
			// Every path that does not match ends here, so no unlisted operator text ever reaches
			// the SQL builders.
			throw new ArgumentException("Unsupported comparison operator.", "operatorType");
		}

		/// <summary>
		/// Accepts only AND or OR, compared case-insensitively after trimming. Any other value
		/// throws ArgumentException, and so does a null value.
		/// </summary>
		private static string CheckJoinOperand(string joinOperand)
		{
			// Trimming and upper-casing let " or " and "And" pass, and the caller's original text
			// is what goes into the SQL. Null becomes empty and fails.
			string op = (joinOperand ?? string.Empty).Trim().ToUpperInvariant();
			if (op == "AND" || op == "OR")
				return joinOperand;
			// The select overloads call this while they build their SQL string, so the exception
			// stops the method before the connection is opened.
			throw new ArgumentException("Unsupported join operand.", "joinOperand");
		}


        #region Create Objects
        /// <summary>
        /// Used internally by this class to populate a Obj from
        /// a SqlDataReader object.
        /// </summary>
        /// <param name="reader">SqlDataReader.</param>
        /// <returns>A Entitities.Equipment object.</returns>
        private static Equipment ToObject(IDataReader reader)
        {
            // Every property that is skipped because its column is DBNull keeps the value this
            // constructor set.
            Equipment equipment = new Equipment();
            
            // ID is read without a DBNull check, so every selected row must contain a non-null ID
            // column.
            equipment.ID = int.Parse(reader[_ID].ToString());

            // Each nullable column is copied only when it is not DBNull. Otherwise the property
            // keeps the default value from the Equipment constructor.
            if ((reader[_ParentID] != System.DBNull.Value))
                equipment.ParentID = int.Parse(reader[_ParentID].ToString());

            // String columns are copied through ToString with no trimming or length check, so the
            // text comes back exactly as stored.
            if ((reader[_PlantID] != System.DBNull.Value))
                equipment.PlantID = reader[_PlantID].ToString();

            if ((reader[_SerialNum] != System.DBNull.Value))
                equipment.SerialNum = reader[_SerialNum].ToString();

            // int.Parse on ToString needs the column to hold a whole number. A decimal value in
            // the column would make the parse throw.
            if ((reader[_CustomerID] != System.DBNull.Value))
                equipment.CustomerID = int.Parse(reader[_CustomerID].ToString());

            if ((reader[_ClientID] != System.DBNull.Value))
                equipment.ClientID = int.Parse(reader[_ClientID].ToString());
            
			if ((reader[_Descrip] != System.DBNull.Value))
				equipment.Descrip = reader[_Descrip].ToString();

			if ((reader[_Brand] != System.DBNull.Value))
				equipment.Brand = reader[_Brand].ToString();

			if ((reader[_Model] != System.DBNull.Value))
				equipment.Model = reader[_Model].ToString();
				
            if ((reader[_EquipStatus] != System.DBNull.Value))
                equipment.EquipStatus = int.Parse(reader[_EquipStatus].ToString());

            if ((reader[_EquipType] != System.DBNull.Value))
                equipment.EquipType = int.Parse(reader[_EquipType].ToString());

            if ((reader[_EquipCategory] != System.DBNull.Value))
                equipment.EquipCategory = int.Parse(reader[_EquipCategory].ToString());
            if ((reader[_EquipGroup] != System.DBNull.Value))
                equipment.EquipGroup = int.Parse(reader[_EquipGroup].ToString());
            if ((reader[_Capacity] != System.DBNull.Value))
                equipment.Capacity = int.Parse(reader[_Capacity].ToString());
            if ((reader[_ShiftProductionTarget] != System.DBNull.Value))
                equipment.ShiftProductionTarget = int.Parse(reader[_ShiftProductionTarget].ToString());
            if ((reader[_YearProductionTarget] != System.DBNull.Value))
                equipment.YearProductionTarget = int.Parse(reader[_YearProductionTarget].ToString());
            // decimal.Parse on ToString relies on the current culture using the same decimal
            // separator for formatting and parsing. Both steps run in the same thread's culture.
            if ((reader[_ShiftHourTarget] != System.DBNull.Value))
                equipment.ShiftHourTarget = decimal.Parse(reader[_ShiftHourTarget].ToString());
            if ((reader[_YearHourTarget] != System.DBNull.Value))
                equipment.YearHourTarget = decimal.Parse(reader[_YearHourTarget].ToString());

            if ((reader[_Location] != System.DBNull.Value))
                equipment.Location = int.Parse(reader[_Location].ToString());
            if ((reader[_Department] != System.DBNull.Value))
                equipment.Department = int.Parse(reader[_Department].ToString());

			// bool.Parse accepts the "True" and "False" text that a bit column produces through
			// ToString.
			if ((reader[_EquipBookmark] != System.DBNull.Value))
				equipment.EquipBookmark = bool.Parse(reader[_EquipBookmark].ToString());

			// YearManufactured is kept as text, so any stored value comes back unchanged.
			if ((reader[_YearManufactured] != System.DBNull.Value))
				equipment.YearManufactured = reader[_YearManufactured].ToString();

            // Dates go through ToString and then DateTime.Parse. Both steps use the current
            // culture, so they must agree on the date format.
            if ((reader[_AcquireDate] != System.DBNull.Value))
                equipment.AcquireDate = DateTime.Parse(reader[_AcquireDate].ToString());
          
            if ((reader[_DestroyDate] != System.DBNull.Value))
                equipment.DestroyDate = DateTime.Parse(reader[_DestroyDate].ToString());

            if ((reader[_PurchaseValue] != System.DBNull.Value))
                equipment.PurchaseValue = decimal.Parse(reader[_PurchaseValue].ToString());
            if ((reader[_SaleValue] != System.DBNull.Value))
                equipment.SaleValue = decimal.Parse(reader[_SaleValue].ToString());

            if ((reader[_GLCode] != System.DBNull.Value))
                equipment.GLCode = reader[_GLCode].ToString();
            if ((reader[_CostCentre] != System.DBNull.Value))
                equipment.CostCentre = reader[_CostCentre].ToString();
            if ((reader[_SubAccount] != System.DBNull.Value))
                equipment.SubAccount = reader[_SubAccount].ToString();

            if ((reader[_Active] != System.DBNull.Value))
                equipment.Active = bool.Parse(reader[_Active].ToString());

            if ((reader[_IncludeInReports] != System.DBNull.Value))
                equipment.IncludeInReports = bool.Parse(reader[_IncludeInReports].ToString());

            if ((reader[_IncludeInProjectAssets] != System.DBNull.Value))
                equipment.IncludeInProjectAssets = bool.Parse(reader[_IncludeInProjectAssets].ToString());

            if ((reader[_IsVehicle] != System.DBNull.Value))
                equipment.IsVehicle = bool.Parse(reader[_IsVehicle].ToString());

            // SupplierCode is parsed as an int. A non-numeric code in the column would make this
            // throw.
            if ((reader[_SupplierCode] != System.DBNull.Value))
                equipment.SupplierCode = int.Parse(reader[_SupplierCode].ToString());
            if ((reader[_SupplierInvoice] != System.DBNull.Value))
                equipment.SupplierInvoice = reader[_SupplierInvoice].ToString();
            if ((reader[_SupplierInvDate] != System.DBNull.Value))
                equipment.SupplierInvDate = DateTime.Parse(reader[_SupplierInvDate].ToString());

            if ((reader[_WarrantyDuration] != System.DBNull.Value))
                equipment.WarrantyDuration = int.Parse(reader[_WarrantyDuration].ToString());

            if ((reader[_WarrantyExpireDate] != System.DBNull.Value))
                equipment.WarrantyExpireDate = DateTime.Parse(reader[_WarrantyExpireDate].ToString());

            if ((reader[_WarrantyType] != System.DBNull.Value))
                equipment.WarrantyType = int.Parse(reader[_WarrantyType].ToString());
            
            if ((reader[_LastJobNum] != System.DBNull.Value))
                equipment.LastJobNum = reader[_LastJobNum].ToString();
            
            if ((reader[_LastContact] != System.DBNull.Value))
				equipment.LastContact = DateTime.Parse(reader[_LastContact].ToString());
			if ((reader[_NextContact] != System.DBNull.Value))
				equipment.NextContact = DateTime.Parse(reader[_NextContact].ToString());

            if ((reader[_InspectionDate] != System.DBNull.Value))
                equipment.InspectionDate = DateTime.Parse(reader[_InspectionDate].ToString());
            if ((reader[_CertificationDate] != System.DBNull.Value))
                equipment.CertificationDate = DateTime.Parse(reader[_CertificationDate].ToString());
            if ((reader[_InsuranceDate] != System.DBNull.Value))
                equipment.InsuranceDate = DateTime.Parse(reader[_InsuranceDate].ToString());
            if ((reader[_TestDate] != System.DBNull.Value))
                equipment.TestDate = DateTime.Parse(reader[_TestDate].ToString());
            if ((reader[_ComplianceDate] != System.DBNull.Value))
                equipment.ComplianceDate = DateTime.Parse(reader[_ComplianceDate].ToString());

			if ((reader[_Longtitude] != System.DBNull.Value))
				equipment.Longtitude = reader[_Longtitude].ToString();

			if ((reader[_Latitude] != System.DBNull.Value))
				equipment.Latitude = reader[_Latitude].ToString();

            if ((reader[_VIN] != System.DBNull.Value))
                equipment.VIN = reader[_VIN].ToString();

            if ((reader[_EngineNum] != System.DBNull.Value))
                equipment.EngineNum = reader[_EngineNum].ToString();

            if ((reader[_RegoDate] != System.DBNull.Value))
                equipment.RegoDate = DateTime.Parse(reader[_RegoDate].ToString());
            if ((reader[_PermitDate] != System.DBNull.Value))
                equipment.PermitDate = DateTime.Parse(reader[_PermitDate].ToString());

            if ((reader[_RegoNum] != System.DBNull.Value))
                equipment.RegoNum = reader[_RegoNum].ToString();

            if ((reader[_CurrentHours] != System.DBNull.Value))
                equipment.CurrentHours = decimal.Parse(reader[_CurrentHours].ToString());

            if ((reader[_CurrentKilometres] != System.DBNull.Value))
                equipment.CurrentKilometres = decimal.Parse(reader[_CurrentKilometres].ToString());

            if ((reader[_MaintIntervalMonth] != System.DBNull.Value))
                equipment.MaintIntervalMonth = int.Parse(reader[_MaintIntervalMonth].ToString());
            if ((reader[_MaintIntervalHours] != System.DBNull.Value))
                equipment.MaintIntervalHours = int.Parse(reader[_MaintIntervalHours].ToString());
            if ((reader[_MaintIntervalKilometres] != System.DBNull.Value))
                equipment.MaintIntervalKilometres = int.Parse(reader[_MaintIntervalKilometres].ToString());

            // LastServicedMonths is parsed as a date, while LastServicedHours and
            // LastServicedKilometres below are parsed as decimals.
            if ((reader[_LastServicedMonths] != System.DBNull.Value))
                equipment.LastServicedMonths = DateTime.Parse(reader[_LastServicedMonths].ToString());
            if ((reader[_LastServicedHours] != System.DBNull.Value))
                equipment.LastServicedHours = decimal.Parse(reader[_LastServicedHours].ToString());
            if ((reader[_LastServicedKilometres] != System.DBNull.Value))
                equipment.LastServicedKilometres = decimal.Parse(reader[_LastServicedKilometres].ToString());
            if ((reader[_ChargeRate1] != System.DBNull.Value))
                equipment.ChargeRate1 = decimal.Parse(reader[_ChargeRate1].ToString());
            if ((reader[_ChargeRate2] != System.DBNull.Value))
                equipment.ChargeRate2 = decimal.Parse(reader[_ChargeRate2].ToString());
            if ((reader[_ChargeRate3] != System.DBNull.Value))
                equipment.ChargeRate3 = decimal.Parse(reader[_ChargeRate3].ToString());
            if ((reader[_ChargeRate4] != System.DBNull.Value))
                equipment.ChargeRate4 = decimal.Parse(reader[_ChargeRate4].ToString());
            if ((reader[_ChargeRate5] != System.DBNull.Value))
                equipment.ChargeRate5 = decimal.Parse(reader[_ChargeRate5].ToString());
            if ((reader[_ChargeRate6] != System.DBNull.Value))
                equipment.ChargeRate6 = decimal.Parse(reader[_ChargeRate6].ToString());
            if ((reader[_ChargeRate7] != System.DBNull.Value))
                equipment.ChargeRate7 = decimal.Parse(reader[_ChargeRate7].ToString());
            if ((reader[_ChargeRate8] != System.DBNull.Value))
                equipment.ChargeRate8 = decimal.Parse(reader[_ChargeRate8].ToString());
            if ((reader[_WeightGross] != System.DBNull.Value))
                equipment.WeightGross = decimal.Parse(reader[_WeightGross].ToString());
            if ((reader[_WeightTare] != System.DBNull.Value))
                equipment.WeightTare = decimal.Parse(reader[_WeightTare].ToString());
            if ((reader[_HeightMin] != System.DBNull.Value))
                equipment.HeightMin = decimal.Parse(reader[_HeightMin].ToString());
            if ((reader[_HeightMax] != System.DBNull.Value))
                equipment.HeightMax = decimal.Parse(reader[_HeightMax].ToString());
            if ((reader[_WidthMin] != System.DBNull.Value))
                equipment.WidthMin = decimal.Parse(reader[_WidthMin].ToString());
            if ((reader[_WidthMax] != System.DBNull.Value))
                equipment.WidthMax = decimal.Parse(reader[_WidthMax].ToString());
            if ((reader[_LengthMin] != System.DBNull.Value))
                equipment.LengthMin = decimal.Parse(reader[_LengthMin].ToString());
            if ((reader[_LengthMax] != System.DBNull.Value))
                equipment.LengthMax = decimal.Parse(reader[_LengthMax].ToString());
            // IssuedTo is parsed as an int.
            if ((reader[_IssuedTo] != System.DBNull.Value))
                equipment.IssuedTo = int.Parse(reader[_IssuedTo].ToString());
            if ((reader[_TotalCosts] != System.DBNull.Value))
                equipment.TotalCosts = decimal.Parse(reader[_TotalCosts].ToString());
            if ((reader[_TotalSales] != System.DBNull.Value))
                equipment.TotalSales = decimal.Parse(reader[_TotalSales].ToString());
            if ((reader[_Address] != System.DBNull.Value))
                equipment.Address = reader[_Address].ToString();
            if ((reader[_Suburb] != System.DBNull.Value))
                equipment.Suburb = reader[_Suburb].ToString();
            if ((reader[_State] != System.DBNull.Value))
                equipment.State = reader[_State].ToString();
            if ((reader[_PostCode] != System.DBNull.Value))
                equipment.PostCode = reader[_PostCode].ToString();
            if ((reader[_InstallCheckList] != System.DBNull.Value))
                equipment.InstallCheckList = bool.Parse(reader[_InstallCheckList].ToString());
            // ServiceDate and LastServiced are read here, after the other columns. Each property
            // is set on its own, so the order of these blocks does not change the result.
            if ((reader[_ServiceDate] != System.DBNull.Value))
                equipment.ServiceDate = DateTime.Parse(reader[_ServiceDate].ToString());
            if ((reader[_LastServiced] != System.DBNull.Value))
                equipment.LastServiced = DateTime.Parse(reader[_LastServiced].ToString());            
			if ((reader[_Notes] != System.DBNull.Value))
				equipment.Notes = reader[_Notes].ToString();
			if ((reader[_Comments] != System.DBNull.Value))
				equipment.Comments = reader[_Comments].ToString();
			if ((reader[_UpdateUser] != System.DBNull.Value))
				equipment.UpdateUser = reader[_UpdateUser].ToString();
			if ((reader[_Updated] != System.DBNull.Value))
				equipment.Updated = DateTime.Parse(reader[_Updated].ToString());
		    // The photo bytes are turned into an image here, and a null value clears the photo.
		    // Insert and Update send the photo back as DbType.Binary.
		    if ((reader[_Photo] != System.DBNull.Value))
		        {
                // The cast to byte[] requires a binary column. The bytes are then turned into an
                // image by byteArrayToImage, a helper in DataAccessObject.
                equipment.Photo = DataAccessObject.byteArrayToImage((byte[])reader[_Photo]);
		    }
		    else
		    {
                equipment.Photo = null;
		    }                     
			// The object is returned fully populated from this one row. No other rows or tables
			// are consulted.
			return equipment;
		}


        /// <summary>
		/// Used internally by this class to populate a Obj from
		/// a SqlDataReader object with reduced schema.
		/// </summary>
		/// <param name="reader">SqlDataReader.</param>
		/// <returns>A Entitities.Equipment object.</returns>
		private static Equipment ToObjectReduced(IDataReader reader, string fieldList)
        {
            // equipmentData holds one entry per column ordinal, so entry i always belongs to
            // reader column i.
            var equipmentData = new ArrayList();
            var equipment = new Equipment();
            // FieldCount is the number of columns in the current result set, which is the length
            // of the requested list unless "*" was used.
            var colCnt = reader.FieldCount;
            string dataType;
            // Spaces are removed from the requested list. Values are matched to properties by the
            // column names that the reader returns.
            fieldList = fieldList.Replace(" ", "");

            string[] fieldArray = fieldList.Split(',');

            // The loop visits every returned column in ordinal order and adds exactly one entry
            // each time. That keeps index i valid for the assignments inside the switch.
            for (var i = 0; i < colCnt; i++)
            {
                // For a non-null column, a placeholder string is added first, so the switch below
                // can overwrite index i with the converted value.
                if ((reader[i] != System.DBNull.Value))
                {
                    // populate a comparison table for Load field iteration
                    equipmentData.Add("reader." + reader.GetName(i));
                    // The database type name decides how the raw value is converted before it is
                    // assigned to the property.
                    dataType = reader.GetDataTypeName(i);
                    // The switch compares the type name exactly and is case-sensitive. For
                    // example, "nvarchar" matches its case, while "varchar", "char" or "money"
                    // fall to the default branch and keep their raw value.
                    switch (dataType)
                    {
                        case "nvarchar":
                            // nvarchar values are stored as strings, which suits string properties
                            // such as PlantID or Brand.
                            equipmentData[i] = (reader[i].ToString());
                            break;
                        case "int":
                            // int columns are parsed back to int. For example, a Capacity of 40
                            // becomes the int 40 before it is assigned.
                            equipmentData[i] = (int.Parse(reader[i].ToString()));
                            break;
                        case "bit":
                            // bit columns become bool through the "True" or "False" text of the
                            // value.
                            equipmentData[i] = (bool.Parse(reader[i].ToString()));
                            break;
                        case "decimal":
                            // decimal columns go through ToString and decimal.Parse, with the same
                            // culture dependence as in ToObject.
                            equipmentData[i] = (decimal.Parse(reader[i].ToString()));
                            break;
                        case "Int32":
                            equipmentData[i] = (Int32.Parse(reader[i].ToString()));
                            break;
                        case "Int16":
                            equipmentData[i] = (Int16.Parse(reader[i].ToString()));
                            break;
                        case "Int64":
                            equipmentData[i] = (Int64.Parse(reader[i].ToString()));
                            break;
                        case "boolean":
                            equipmentData[i] = (bool.Parse(reader[i].ToString()));
                            break;
                        case "datetime":
                            // datetime columns go through ToString and DateTime.Parse in the
                            // current culture, the same as in ToObject.
                            equipmentData[i] = (DateTime.Parse(reader[i].ToString()));
                            break;
                        case "image":
                        case "varbinary":
                        case "byte[]":
                            // image and varbinary columns are cast to byte[] and turned into an
                            // image, the same way ToObject handles Photo.
                            equipmentData[i] = DataAccessObject.byteArrayToImage((byte[])reader[i]);
                            break;
                        default:
                            // The default branch stores the value exactly as the reader returned
                            // it. The property it is later assigned to must accept that type, or
                            // SetValue throws.
                            equipmentData[i] = reader[i];
                            break;
                    }
                }
                else
                {
                    // A null column adds a null entry, which clears the matching property when it
                    // is assigned.
                    equipmentData.Add(null);
                }
            }

            // Load equipmentData into equipment
            for (var i = 0; i < equipmentData.Count; i++)
            {
                // Values are assigned by property name through reflection. A name with no matching
                // writable property is skipped quietly.
                PropertySet(equipment, reader.GetName(i), equipmentData[i]);
            }

            // Only properties whose names appeared as returned columns have been set. Every other
            // property keeps the constructor's default.
            return equipment;
        }

		/// <summary>
		/// Loads object for return.
		/// </summary>
		/// <param></param>
		/// <returns> Return Equipment Object.</returns>
		/// 
        private static Equipment LoadObject(Equipment equipment)
		{
            // LoadObject returns the same instance unchanged, so callers get the object that
            // ToObject or ToObjectReduced built.
            return equipment;
        }

        /// <summary>
        /// Copies the records into a new list, passing each one through LoadObject.
        /// </summary>
        private static List<Equipment> LoadObjects(List<Equipment> equipments)
        {
            // LoadObjects builds a new list instead of returning the one passed in, but it holds
            // the same Equipment instances in the same order.
            var objs = new List<Equipment>();
            foreach (Equipment equipment in equipments)
            {
                objs.Add(LoadObject(equipment));
            }
            return objs;
        }  
		
		/// <summary>
		/// Used internally. 
		/// </summary>
		/// <param></param>
		/// <returns></returns>
		public static void PropertySet(object p, string propName, object value) {

   		    // The runtime type of p is used, so a subclass of Equipment exposes its own public
   		    // properties as well.
   		    Type t = p.GetType(); 
           	// GetProperty with only a name matches public properties and is case-sensitive. A
           	// column returned as "plantid" would not find "PlantID" and is skipped.
           	System.Reflection.PropertyInfo info = t.GetProperty(propName);
		    if (info == null)
		    return;
		    if (!info.CanWrite)
		    return;
		    // SetValue needs the value's type to fit the property. For example, a raw string for
		    // an int property throws. A null value on a value-type property sets that property to
		    // its default.
		    info.SetValue(p,value,null);
		}	
		
		#endregion
		
	}
}
