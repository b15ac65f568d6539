/*
 * Maps rows of the Layouts table to Layout objects and back through static methods on a
 * DataAccessObject subclass. Each public method opens its own connection from DataConnection,
 * builds SQL from the column-name constants or from LayoutFields enum names, binds values through
 * AddParameter, and lets the using block dispose the connection. Every query turns each row into a
 * Layout with ToObject and then passes the result through LoadObject or LoadObjects before
 * returning it. Insert writes the generated key back into the caller's object, while Update and
 * Delete find the row by ID and report success as an affected-row count above zero.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Drawing.Imaging;
using DotNetHelpers.UltimateImageResizer;

namespace NorlaVio.DataAccessLayer
{
    public class Layouts : DataAccessObject
    {
        //Private variables for tablename and field names
        private static string _tableName = "Layouts";
        /// <summary>
        /// Column names shared by the INSERT and UPDATE text and by ToObject. Renaming a column
        /// means changing it here, and also in the LayoutFields enum if SelectBy should keep
        /// working for that column.
        /// </summary>
        private static string _ID = "ID";
        private static string _FileName = "FileName";
        private static string _LayoutName = "LayoutName";
        private static string _XMLFile = "XMLFile";
        private static string _EmpID = "EmpID";
        private static string _LayoutType = "LayoutType";
        private static string _FormWidth = "FormWidth";
        private static string _FormHeight = "FormHeight";
        private static string _FormX = "FormX";
        private static string _FormY = "FormY";
        private static string _AllRecords = "AllRecords";
        private static string _Refresh = "Refresh";

        //Select all Layouts
        public static List<Layout> SelectAll()
        {
            // Stays empty when the table has no rows, so callers get an empty list rather than
            // null.
            List<Layout> layouts = new List<Layout>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SELECT * returns every column, and ToObject reads each column by name, so the
                // order of columns in the table does not matter.
                string SqlQuery = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    layouts.Add(ToObject(reader));
                }
            }

            // Load all objects!
            return LoadObjects(layouts);
        }

        //Select layout by layout ID
        public static Layout SelectById(int id)
        {
            // Acts as the "not found" marker: if no row comes back, this instance is what the ID
            // check below tests.
            Layout layout = new Layout();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string SqlQuery = string.Format(@"SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // ID should match at most one row, but if several rows come back, the last one
                // read wins.
                while (reader.Read())
                {
                    layout = ToObject(reader);
                }
            }

            //Check for the existence of the layout
            if (layout.ID > 0)
                return LoadObject(layout);
            else
                return null;
        }

        //Select layout by matching field with value
        public static List<Layout> SelectBy(LayoutFields fieldName, object value)
        {
            List<Layout> layouts = new List<Layout>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member's name is used directly as the column name, so each LayoutFields
                // member must be spelled exactly like its column. For example, a member named
                // EmpID produces "WHERE EmpID = @value".
                string SqlQuery = "SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" = @value";
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                // The value goes in as a parameter, so its type and any quoting are left to the
                // provider. Only the column name is placed into the SQL text.
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    layouts.Add(ToObject(reader));
                }
            }

            // Load all objects!
            return LoadObjects(layouts);
        }

        //Select layout based on fieldName and specified operatorType
        public static List<Layout> SelectBy(LayoutFields fieldName, string operatorType, object value)
        {
            List<Layout> layouts = new List<Layout>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator string passes through CheckOperator before it is placed between the
                // column and the parameter. Only the value is sent as a parameter.
                string SqlQuery = "SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" " + CheckOperator(operatorType) + @" @value";
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    layouts.Add(ToObject(reader));
                }
            }

            // Load all objects!
            return LoadObjects(layouts);
        }

        //Select layout based on fieldName1, value1, fieldName2 and value2
        public static List<Layout> SelectBy(LayoutFields fieldName1, string operatorType1, object value1, LayoutFields fieldName2, string operatorType2, object value2)
        {
            List<Layout> layouts = new List<Layout>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both conditions must hold because they are joined with AND. The enum values are
                // concatenated directly, which calls their ToString implicitly, the same as the
                // explicit calls in the other overloads.
                string SqlQuery = "SELECT * FROM " + _tableName + @" WHERE " +
                                    fieldName1 + @" " + CheckOperator(operatorType1) + @" @value1 AND " +
                                    fieldName2 + @" " + CheckOperator(operatorType2) + @" @value2";
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                // Each condition has its own parameter name, so the two values cannot clash even
                // when both conditions use the same column.
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    layouts.Add(ToObject(reader));
                }
            }

            // Load all objects!
            return LoadObjects(layouts);
        }

        //Select layout by and return in order of specified field
        public static List<Layout> SelectBy(LayoutFields fieldName, object value, LayoutFields sortField)
        {
            List<Layout> layouts = new List<Layout>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column also comes from an enum name, and no direction is given, so the
                // database's default ascending order applies.
                string SqlQuery = "SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    layouts.Add(ToObject(reader));
                }
            }

            // Load all objects!
            return LoadObjects(layouts);
        }

        //Select layout with specified field and operator type and return in order of specified field
        public static List<Layout> SelectBy(LayoutFields fieldName, string operatorType, object value, LayoutFields sortField)
        {
            List<Layout> layouts = new List<Layout>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Combines the operator overload with sorting, using the same rules for the column
                // name, the operator and the value as the overloads above.
                string SqlQuery = "SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" " + CheckOperator(operatorType) + @" @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    layouts.Add(ToObject(reader));
                }
            }

            // Load all objects!
            return LoadObjects(layouts);
        }

        //Insert layout
        public static bool Insert(ref Layout layout)
        {
            // Takes the layout by ref only so the new ID can be written into the caller's object.
            // The other properties are only read.
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY runs in the same batch right after the INSERT, so it returns the
                // identity value created by this statement. The ID column is left out of the
                // column list because the database generates it.
                string SqlQuery = @"INSERT INTO " + _tableName +
                                " (" +
                                _FileName + @", " +
                                _LayoutName + @", " +
                                _XMLFile + @", " +
                                _EmpID + @", " +
                                _LayoutType + @", " +
                                _FormWidth + @", " +
                                _FormHeight + @", " +
                                _FormX + @", " +
                                _FormY + @", " +
                                _AllRecords + @", " +
                                _Refresh + @") " +
                                @"VALUES " +
                                @"(@FileName, @LayoutName, @XMLFile, @EmpID, @LayoutType, @FormWidth, @FormHeight, @FormX, @FormY, @AllRecords, @Refresh) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, SqlQuery);

                AddParameter(command, "FileName", layout.FileName);
                AddParameter(command, "LayoutName", layout.LayoutName);
                AddParameter(command, "XMLFile", layout.XMLFile);
                AddParameter(command, "EmpID", layout.EmpID);
                AddParameter(command, "LayoutType", layout.LayoutType);
                AddParameter(command, "FormWidth", layout.FormWidth);
                AddParameter(command, "FormHeight", layout.FormHeight);
                AddParameter(command, "FormX", layout.FormX);
                AddParameter(command, "FormY", layout.FormY);
                AddParameter(command, "AllRecords", layout.AllRecords);
                AddParameter(command, "Refresh", layout.Refresh);
                // The output parameter is created empty, and SQL Server fills it when the batch
                // runs.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // Keeps a handle to the output parameter so its value can be read after execution
                // without looking it up again.
                IDataParameter id = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                // Counts only the rows changed by the INSERT, so one inserted row gives 1.
                result = command.ExecuteNonQuery();

                // Can only be read after execution. The cast expects the output to hold an int;
                // for example, if the new row's identity is 42, layout.ID becomes 42.
                layout.ID = (int)id.Value;
            }

            return (result > 0);
        }

        //Update layout
        public static bool Update(Layout layout)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column except ID is overwritten, so the caller must pass a fully filled
                // Layout. Any property left at its default is written over the stored value.
                string SqlQuery = @"UPDATE " + _tableName +
                    @" SET " +
                        _FileName + @"=@FileName, " +
                        _LayoutName + @"=@LayoutName, " +
                        _XMLFile + @"=@XMLFile, " +
                        _EmpID + @"=@EmpID, " +
                        _FormWidth + @"=@FormWidth, " +
                        _FormHeight + @"=@FormHeight, " +
                        _FormX + @"=@FormX, " +
                        _FormY + @"=@FormY, " +
                        _LayoutType + @"=@LayoutType, " +
                        _AllRecords + @"=@AllRecords, " +
                        _Refresh + @"=@Refresh " +
                    @"WHERE " + _ID + @"=@ID";

                IDbCommand command = DataConnection.Command(connection, SqlQuery);

                // The order of AddParameter calls does not have to match the SQL, because the
                // parameters are named.
                AddParameter(command, "ID", layout.ID);
                AddParameter(command, "FileName", layout.FileName);
                AddParameter(command, "LayoutName", layout.LayoutName);
                AddParameter(command, "XMLFile", layout.XMLFile);
                AddParameter(command, "EmpID", layout.EmpID);
                AddParameter(command, "LayoutType", layout.LayoutType);
                AddParameter(command, "FormWidth", layout.FormWidth);
                AddParameter(command, "FormHeight", layout.FormHeight);
                AddParameter(command, "FormX", layout.FormX);
                AddParameter(command, "FormY", layout.FormY);
                AddParameter(command, "AllRecords", layout.AllRecords);
                AddParameter(command, "Refresh", layout.Refresh);

                connection.Open();
                result = command.ExecuteNonQuery();
            }

            // False means no row had that ID. Nothing is inserted in that case.
            return (result > 0);
        }

        //Delete layout
        public static bool Delete(Layout layout)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only layout.ID is used, so a Layout that holds just its ID is enough to delete
                // the row.
                string SqlQuery = String.Format(@"DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, SqlQuery);
                AddParameter(command, "ID", layout.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return (result > 0);
        }

        //Convert to Layout object from result reader
        private static Layout ToObject(IDataReader reader)
        {
            Layout layout = new Layout();
            // ID is parsed without a DBNull check, unlike the other columns, so every row is
            // expected to have an ID.
            layout.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is assigned only when it holds a value. A NULL in the database
            // leaves the property at whatever the new Layout starts with.
            if (reader[_FileName] != DBNull.Value) layout.FileName = reader[_FileName].ToString();
            if (reader[_LayoutName] != DBNull.Value) layout.LayoutName = reader[_LayoutName].ToString();
            if (reader[_XMLFile] != DBNull.Value) layout.XMLFile = reader[_XMLFile].ToString();
            // Integer columns go through their string form and int.Parse. For example, a stored
            // 800 becomes "800" and then 800.
            if (reader[_EmpID] != DBNull.Value) layout.EmpID = int.Parse(reader[_EmpID].ToString());
            if (reader[_LayoutType] != DBNull.Value) layout.LayoutType = reader[_LayoutType].ToString();
            if (reader[_FormWidth] != DBNull.Value) layout.FormWidth = int.Parse(reader[_FormWidth].ToString());
            if (reader[_FormHeight] != DBNull.Value) layout.FormHeight = int.Parse(reader[_FormHeight].ToString());
            if (reader[_FormX] != DBNull.Value) layout.FormX = int.Parse(reader[_FormX].ToString());
            if (reader[_FormY] != DBNull.Value) layout.FormY = int.Parse(reader[_FormY].ToString());
            // A SQL bit value becomes "True" or "False" through ToString, and bool.Parse reads
            // those strings back into a bool.
            if (reader[_AllRecords] != DBNull.Value) layout.AllRecords = bool.Parse(reader[_AllRecords].ToString());
            if (reader[_Refresh] != DBNull.Value) layout.Refresh = bool.Parse(reader[_Refresh].ToString());

            return layout;
        }

        //Load related objects in a given Layout object (none at present)
        private static Layout LoadObject(Layout layout)
        {
            // Returns the same instance unchanged. It is the single place every query passes
            // through, so loading of related data can be added here.
            return layout;
        }

        //Load related objects in each Layout object
        private static List<Layout> LoadObjects(List<Layout> layouts)
        {
            // Builds a new list holding whatever LoadObject returns for each layout, in the same
            // order as the rows were read.
            List<Layout> returnedLayouts = new List<Layout>();
            foreach (Layout layout in layouts)
            {
                returnedLayouts.Add(LoadObject(layout));
            }
            return returnedLayouts;
        }
    }
}
