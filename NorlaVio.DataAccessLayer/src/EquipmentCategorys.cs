/*
 * Maps the EquipmentCategory table to EquipmentCategory objects and back using hand-built SQL and
 * the DataConnection and DataAccessObject helpers. Each public method opens its own connection,
 * builds one statement, binds values as command parameters and runs it. Read methods pass every
 * row through ToObject and then through LoadObjects or LoadObject before returning. Insert, Update
 * and Delete return whether the database reported at least one affected row, and Insert also
 * writes the new identity back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Stateless data access class: every member is static, so callers use
    /// EquipmentCategorys.SelectAll() and the like without creating an instance.
    /// </summary>
    public class EquipmentCategorys : DataAccessObject
    {
        /// <summary>
        /// Table and column names shared by every SQL string and by ToObject; each must match the
        /// database schema exactly, or queries fail at run time.
        /// </summary>
        private static string _tableName = "EquipmentCategory";
        private static string _ID = "ID"; 
        private static string _Description = "Description"; 
        private static string _EquipmentType = "EquipmentType"; 

        public EquipmentCategorys() { }

        /// <summary>
        /// Returns every row of the table as a list; an empty table gives an empty list, not null.
        /// </summary>
        public static List<EquipmentCategory> SelectAll()
        {
            List<EquipmentCategory> list = new List<EquipmentCategory>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            // LoadObjects copies the references into a new list, so the result holds the same
            // instances that ToObject built.
            return LoadObjects(list);
        }

            

        /// <summary>
        /// Looks up one category by primary key and returns null when no row has that ID.
        /// </summary>
        public static EquipmentCategory SelectById(int id)
        {
            EquipmentCategory equipmentcategory = new EquipmentCategory();
            using (IDbConnection connection = DataConnection.Connection())
            {
              string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                // If more than one row came back, the last one read wins; with none, the freshly
                // constructed object is kept.
                while (reader.Read())
                {
                    equipmentcategory = ToObject(reader);
                }
            }
            // The ID check decides between found and not found, so a row stored with an ID of zero
            // or below is also reported as null.
            if (equipmentcategory.ID > 0)
            {
                return LoadObject(equipmentcategory);
            }
            else
            {
                return null;
            }

        }

        

        /// <summary>
        /// Filters on one column with equality; the column comes from the enum value and the
        /// compared value is sent as a parameter.
        /// </summary>
        public static List<EquipmentCategory> SelectBy(Constants.EquipmentCategoryFields fieldName, object value)
        {
            List<EquipmentCategory> list = new List<EquipmentCategory>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member's name is used directly as the column name, so each
                // EquipmentCategoryFields name must equal a column of this table.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// Same as the equality overload, but the comparison operator is supplied by the caller and
        /// passed through CheckOperator before being placed in the SQL.
        /// </summary>
        public static List<EquipmentCategory> SelectBy(Constants.EquipmentCategoryFields fieldName, string operatorType, object value)
        {
            List<EquipmentCategory> list = new List<EquipmentCategory>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Whatever CheckOperator returns is inserted as text between the column name and
                // @value, e.g. fieldName ID with ">" gives "WHERE ID > @value".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// Equality filter with the results ordered by a second column, again named by its enum
        /// member.
        /// </summary>
        public static List<EquipmentCategory> SelectBy(Constants.EquipmentCategoryFields fieldName, object value, Constants.EquipmentCategoryFields sortField)
        {
            List<EquipmentCategory> list = new List<EquipmentCategory>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// Combines a caller-supplied operator with an ORDER BY column; the other three SelectBy
        /// overloads are the cases this one generalizes.
        /// </summary>
        public static List<EquipmentCategory> SelectBy(Constants.EquipmentCategoryFields fieldName, string operatorType, object value, Constants.EquipmentCategoryFields sortField)
        {
            List<EquipmentCategory> list = new List<EquipmentCategory>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// <para>'Data Insert' DataAccessObject method for EquipmentCategory class</para>
        /// <returns>True if the insert worked</returns>
        /// </summary>
        /// <param name="equipmentcategory">
        /// <para> Object to Insert </para>
        /// </param>
        public static bool Insert(ref EquipmentCategory equipmentcategory)
        {
            // ID is left out of the column list because the database assigns it; the new value
            // comes back through the output parameter.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "INSERT INTO " + _tableName;
                sql += " (" + _Description; sql += ", " + _EquipmentType;
  // SCOPE_IDENTITY runs in the same batch as the INSERT, so @ID receives the identity created by
  // this statement.
  sql +=") VALUES (@Description, @EquipmentType) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "Description", equipmentcategory.Description);
                AddParameter(command, "EquipmentType", equipmentcategory.EquipmentType);
                // Declared as an Int32 output parameter with no input value so the server can fill
                // it.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference to the parameter is kept before execution so its Value can be read
                // once the batch has run.
                IDataParameter output = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                result = command.ExecuteNonQuery();
                // Writes the generated key into the caller's object through the ref argument; this
                // must happen after ExecuteNonQuery.
                equipmentcategory.ID = (int)output.Value;
            }

            return result > 0; //will return true if insert worked
        }

        /// <summary>
        /// Data Update DataAccessObject method for EquipmentCategory class
        /// Returns true if one or more records were affected.
        /// </summary>
        /// <param name="equipmentcategory">
        /// Object to Update 
        /// </param>
        public static bool Update(EquipmentCategory equipmentcategory)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Overwrites both data columns of the row whose ID matches; an ID with no matching
                // row affects nothing and returns false.
                string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _EquipmentType + "=@EquipmentType WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", equipmentcategory.ID);
                AddParameter(command, "Description", equipmentcategory.Description);
                AddParameter(command, "EquipmentType", equipmentcategory.EquipmentType);

                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return result > 0; //if 1 or more records affected, it will return true.
        }

        /// <summary>
        /// <para>Data Delete DataAccessObject method for EquipmentCategory class</para>
        /// </summary>
        /// <para> Object id to Delete </para>
        public static bool Delete(EquipmentCategory equipmentcategory)
        {
            // Only the ID of the passed object is used; its other properties are ignored.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", equipmentcategory.ID);

                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return result > 0; //if 1 or more records affected, it will return true.
        }
        
        /// <summary>
        /// Builds one entity from the reader's current row, so it must only be called after Read()
        /// has returned true.
        /// </summary>
        private static EquipmentCategory ToObject(IDataReader reader)
        {
            EquipmentCategory equipmentcategory = new EquipmentCategory();
            // ID is not checked for DBNull, since it is converted through its text form with
            // int.Parse; the other columns skip assignment on DBNull.
            equipmentcategory.ID = int.Parse(reader[_ID].ToString());
	if (reader[_Description] != DBNull.Value) { equipmentcategory.Description = reader[_Description].ToString();}
	// EquipmentType is read as text and parsed back to an integer, e.g. a stored 3 becomes "3" and
	// then 3.
	if (reader[_EquipmentType] != DBNull.Value) { equipmentcategory.EquipmentType = int.Parse(reader[_EquipmentType].ToString());}

            return equipmentcategory;
        }

        /// <summary>
        /// Returns the same instance it was given; every read path goes through here, whether from
        /// SelectById directly or via LoadObjects.
        /// </summary>
        private static EquipmentCategory LoadObject(EquipmentCategory equipmentcategory)
        { EquipmentCategory loaded = equipmentcategory; return loaded; 
       }
        /// <summary>
        /// Builds a new list in the original order by passing each item through LoadObject.
        /// </summary>
        private static List<EquipmentCategory> LoadObjects(List<EquipmentCategory> equipmentcategorys)
        {
            List<EquipmentCategory> loaded = new List<EquipmentCategory>();
              foreach(EquipmentCategory equipmentcategory in equipmentcategorys)
            {
                loaded.Add(LoadObject(equipmentcategory));
            }
                return loaded;
        }
    }
}
