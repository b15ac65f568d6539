/*
 * Maps rows of the OperatingHoursHeaders table to OperatingHoursHeader objects and back, using
 * commands from DataConnection and parameters added through AddParameter from the DataAccessObject
 * base. Each read method opens its own connection, builds one object per row through ToObject, and
 * passes the results through LoadObjects or LoadObject before returning. Filters and sorts take a
 * field enum whose name is written into the SQL as the column name, while the compared value
 * always travels as a parameter. Insert, Update and Delete each run one statement and report
 * success as a positive affected-row count, and Insert writes the new identity back onto the
 * object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Stateless gateway: every field and method is static, so no instance is ever needed.
    /// </summary>
    public class OperatingHoursHeaders : DataAccessObject
    {
        #region Fields
        /// <summary>
        /// Table and column names used both in the SQL text and as reader keys in ToObject; each
        /// must match the schema exactly, because a wrong name only shows up when a query runs or a
        /// row is read.
        /// </summary>
        static string _tableName = "OperatingHoursHeaders";
        static string _ID = "ID";
        static string _DocketNumber = "DocketNumber";
        static string _DocketDate = "DocketDate";
        static string _Department = "Department";
        static string _EquipmentID = "EquipmentID";
        static string _Operator = "Operator";
        static string _EquipmentType = "EquipmentType";
        static string _Shift = "Shift";
        static string _Crew = "Crew";
        static string _Employer = "Employer";
        static string _Comments = "Comments";
        #endregion

        /// <summary>
        /// Returns every row with no ORDER BY, so the row order is whatever the database delivers;
        /// an empty table yields an empty list, never null.
        /// </summary>
        public static List<OperatingHoursHeader> SelectAll()
        {
            List<OperatingHoursHeader> operatinghoursheaders = new List<OperatingHoursHeader>();

            // The using block disposes the connection once the loop ends, so every row has to be
            // turned into an object inside it.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    operatinghoursheaders.Add(ToObject(reader));
                }
            }

            // LoadObjects returns a new list holding the same instances, so the caller does not
            // receive the list built above.
            return LoadObjects(operatinghoursheaders);
        }

        /// <summary>
        /// Returns null when no row matches; if several rows shared the ID, the loop would keep the
        /// last one read.
        /// </summary>
        public static OperatingHoursHeader SelectById(int id)
        {
            // This fresh instance is what remains when the query returns no row, and its ID then
            // decides the null result below.
            OperatingHoursHeader operatinghoursheader = new OperatingHoursHeader();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OperatingHoursHeaderFields.ID.ToString(), id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    operatinghoursheader = ToObject(reader);
                }
            }

            // Only a positive ID counts as found, so a stored row whose ID is zero or negative is
            // also reported as null.
            if (operatinghoursheader.ID > 0)
            {
                return LoadObject(operatinghoursheader);
            }
            else
            {
                return null;
            }
        }

        public static List<OperatingHoursHeader> SelectBy(NorlaVio.BusinessEntities.Constants.OperatingHoursHeaderFields fieldName, object value)
        {
            List<OperatingHoursHeader> operatinghoursheaders = new List<OperatingHoursHeader>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    operatinghoursheaders.Add(ToObject(reader));
                }
            }

            return LoadObjects(operatinghoursheaders);
        }

        public static List<OperatingHoursHeader> SelectBy(NorlaVio.BusinessEntities.Constants.OperatingHoursHeaderFields fieldName, string operatorType, object value)
        {
            List<OperatingHoursHeader> operatinghoursheaders = new List<OperatingHoursHeader>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // An unlisted operator makes ComparisonOperator throw here, after the connection
                // object exists but before it is opened, and the using block still disposes it.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    operatinghoursheaders.Add(ToObject(reader));
                }
            }

            return LoadObjects(operatinghoursheaders);
        }

        /// <summary>
        /// Adds ORDER BY on the sortField enum name, which SQL sorts ascending by default; for
        /// fieldName Crew, value 3 and sortField DocketDate the rows come back earliest docket date
        /// first.
        /// </summary>
        public static List<OperatingHoursHeader> SelectBy(NorlaVio.BusinessEntities.Constants.OperatingHoursHeaderFields fieldName, object value, NorlaVio.BusinessEntities.Constants.OperatingHoursHeaderFields sortField)
        {
            List<OperatingHoursHeader> operatinghoursheaders = new List<OperatingHoursHeader>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    operatinghoursheaders.Add(ToObject(reader));
                }
            }

            return LoadObjects(operatinghoursheaders);
        }

        /// <summary>
        /// Both enum names are spliced in as column names and the operator comes only from the
        /// ComparisonOperator list, so the value is the only part supplied as a parameter.
        /// </summary>
        public static List<OperatingHoursHeader> SelectBy(NorlaVio.BusinessEntities.Constants.OperatingHoursHeaderFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.OperatingHoursHeaderFields sortField)
        {
            List<OperatingHoursHeader> operatinghoursheaders = new List<OperatingHoursHeader>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    operatinghoursheaders.Add(ToObject(reader));
                }
            }

            return LoadObjects(operatinghoursheaders);
        }

        /// <summary>
        /// Inserts every column except ID, which the database assigns. Although the entity is
        /// passed by ref, only its ID property is changed, and the result is true when
        /// ExecuteNonQuery reports at least one affected row.
        /// </summary>
        public static bool Insert(ref OperatingHoursHeader operatinghoursheader)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() returns the identity produced by this INSERT in the same scope,
                // so identities generated by triggers or other sessions do not end up in @ID.
                string sql = "INSERT INTO " + _tableName + " (" + _DocketNumber + ", " + _DocketDate + ", " + _Department + ", " + _EquipmentID + ", " + _Operator + ", " + _EquipmentType + ", " + _Shift + ", " + _Crew + ", " + _Employer + ", " + _Comments + ") VALUES (@DocketNumber, @DocketDate, @Department, @EquipmentID, @Operator, @EquipmentType, @Shift, @Crew, @Employer, @Comments) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OperatingHoursHeaderFields.DocketNumber.ToString(), operatinghoursheader.DocketNumber);
                AddParameter(command, Constants.OperatingHoursHeaderFields.DocketDate.ToString(), operatinghoursheader.DocketDate);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Department.ToString(), operatinghoursheader.Department);
                AddParameter(command, Constants.OperatingHoursHeaderFields.EquipmentID.ToString(), operatinghoursheader.EquipmentID);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Operator.ToString(), operatinghoursheader.Operator);
                AddParameter(command, Constants.OperatingHoursHeaderFields.EquipmentType.ToString(), operatinghoursheader.EquipmentType);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Shift.ToString(), operatinghoursheader.Shift);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Crew.ToString(), operatinghoursheader.Crew);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Employer.ToString(), operatinghoursheader.Employer);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Comments.ToString(), operatinghoursheader.Comments);
                // Declared as an Int32 output parameter with no input value, so the database fills
                // it in when the batch runs.
                AddParameter(command, Constants.OperatingHoursHeaderFields.ID.ToString(), null, DbType.Int32, ParameterDirection.Output);
                // The parameter is looked up by name before execution, and its Value is only read
                // after ExecuteNonQuery returns.
                IDataParameter parameter = (IDataParameter)command.Parameters[Constants.OperatingHoursHeaderFields.ID.ToString()];
                connection.Open();
                result = command.ExecuteNonQuery();
                // Writing the identity back means the same object can be passed straight to Update
                // or Delete, both of which match on ID.
                operatinghoursheader.ID = (int)parameter.Value;
            }

            return result > 0;
        }

        /// <summary>
        /// Overwrites all ten data columns of the row whose ID matches with the object's current
        /// values, including any property the caller left unset; returns false when no row has that
        /// ID.
        /// </summary>
        public static bool Update(OperatingHoursHeader operatinghoursheader)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET " + _DocketNumber + "=@DocketNumber, " + _DocketDate + "=@DocketDate, " + _Department + "=@Department, " + _EquipmentID + "=@EquipmentID, " + _Operator + "=@Operator, " + _EquipmentType + "=@EquipmentType, " + _Shift + "=@Shift, " + _Crew + "=@Crew, " + _Employer + "=@Employer, " + _Comments + "=@Comments WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OperatingHoursHeaderFields.ID.ToString(), operatinghoursheader.ID);
                AddParameter(command, Constants.OperatingHoursHeaderFields.DocketNumber.ToString(), operatinghoursheader.DocketNumber);
                AddParameter(command, Constants.OperatingHoursHeaderFields.DocketDate.ToString(), operatinghoursheader.DocketDate);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Department.ToString(), operatinghoursheader.Department);
                AddParameter(command, Constants.OperatingHoursHeaderFields.EquipmentID.ToString(), operatinghoursheader.EquipmentID);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Operator.ToString(), operatinghoursheader.Operator);
                AddParameter(command, Constants.OperatingHoursHeaderFields.EquipmentType.ToString(), operatinghoursheader.EquipmentType);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Shift.ToString(), operatinghoursheader.Shift);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Crew.ToString(), operatinghoursheader.Crew);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Employer.ToString(), operatinghoursheader.Employer);
                AddParameter(command, Constants.OperatingHoursHeaderFields.Comments.ToString(), operatinghoursheader.Comments);

                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Only the ID of the passed object is used and the other properties are ignored; false
        /// means no row with that ID was deleted.
        /// </summary>
        public static bool Delete(OperatingHoursHeader operatinghoursheader)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OperatingHoursHeaderFields.ID.ToString(), operatinghoursheader.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Builds one entity from the reader's current row, so the caller must already have
        /// advanced it with Read. Each column except ID is checked against DBNull, and a null
        /// column leaves the property as the new instance holds it. Integer columns are parsed from
        /// their string form, so a value outside the int range throws OverflowException.
        /// </summary>
        static OperatingHoursHeader ToObject(IDataReader reader)
        {
            OperatingHoursHeader operatinghoursheader = new OperatingHoursHeader();
            // ID has no DBNull check, so every row the query returns must have a non-null ID.
            operatinghoursheader.ID = int.Parse(reader[_ID].ToString());
            if (reader[_DocketNumber] != DBNull.Value)
            {
                operatinghoursheader.DocketNumber = int.Parse(reader[_DocketNumber].ToString());
            }
            if (reader[_DocketDate] != DBNull.Value)
            {
                // The date makes a round trip through ToString and DateTime.Parse under the
                // current culture's general format, which has no fractional seconds, so
                // 08:15:30.750 comes back as 08:15:30.
                operatinghoursheader.DocketDate = DateTime.Parse(reader[_DocketDate].ToString());
            }
            if (reader[_Department] != DBNull.Value)
            {
                operatinghoursheader.Department = int.Parse(reader[_Department].ToString());
            }
            if (reader[_EquipmentID] != DBNull.Value)
            {
                operatinghoursheader.EquipmentID = int.Parse(reader[_EquipmentID].ToString());
            }
            if (reader[_Operator] != DBNull.Value)
            {
                operatinghoursheader.Operator = int.Parse(reader[_Operator].ToString());
            }
            if (reader[_EquipmentType] != DBNull.Value)
            {
                operatinghoursheader.EquipmentType = int.Parse(reader[_EquipmentType].ToString());
            }
            if (reader[_Shift] != DBNull.Value)
            {
                operatinghoursheader.Shift = int.Parse(reader[_Shift].ToString());
            }
            if (reader[_Crew] != DBNull.Value)
            {
                operatinghoursheader.Crew = int.Parse(reader[_Crew].ToString());
            }
            if (reader[_Employer] != DBNull.Value)
            {
                operatinghoursheader.Employer = int.Parse(reader[_Employer].ToString());
            }
            if (reader[_Comments] != DBNull.Value)
            {
                // Comments is the only text column and is copied in its string form without
                // parsing.
                operatinghoursheader.Comments = reader[_Comments].ToString();
            }
            return operatinghoursheader;
        }

        /// <summary>
        /// Returns the same instance unchanged; every read path passes its results through here.
        /// </summary>
        static OperatingHoursHeader LoadObject(OperatingHoursHeader operatinghoursheader)
        {
            return operatinghoursheader;
        }

        /// <summary>
        /// Copies each reference through LoadObject into a fresh list, so count and order match the
        /// input, and an empty input gives an empty list.
        /// </summary>
        static List<OperatingHoursHeader> LoadObjects(List<OperatingHoursHeader> operatinghoursheaders)
        {
            List<OperatingHoursHeader> operatinghoursheaderList = new List<OperatingHoursHeader>();
            foreach (OperatingHoursHeader item in operatinghoursheaders)
            {
                operatinghoursheaderList.Add(LoadObject(item));
            }
            return operatinghoursheaderList;
        }

        /// <summary>
        /// Limits the operator text that is spliced into SQL. The input is trimmed and upper-cased,
        /// so " like " becomes LIKE and "&lt;=" stays &lt;=, and the normalized form is returned.
        /// Null, empty or any other text throws ArgumentException naming operatorType, including
        /// NOT LIKE written with two spaces.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string op = operatorType == null ? null : operatorType.Trim().ToUpperInvariant();
            switch (op)
            {
                // Both != and <> mean not equal, and !< and !> are the SQL Server forms of
                // not-less-than and not-greater-than.
                case "=": case "<>": case "!=": case "<": case ">": case "<=": case ">=": case "!<": case "!>": case "LIKE": case "NOT LIKE":
                    return op;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }
    }
}
