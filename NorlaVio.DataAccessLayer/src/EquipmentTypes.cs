/*
 * Maps rows of the EquipmentTypes table to EquipmentType objects and back, using the inherited
 * AddParameter and CheckOperator helpers and the DataConnection factory. Each public method opens
 * its own connection inside a using block and builds a SQL string from the column-name fields or
 * from enum member names. Each one binds its values as parameters and then executes the command.
 * Readers pass each row through ToObject, and select results then go through LoadObject or
 * LoadObjects before they are returned. No state is kept between calls beyond the static names, so
 * the methods can be called in any order.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Exposes only static members, so the inherited helpers it calls without a receiver must be
    /// static as well.
    /// </summary>
    public class EquipmentTypes : DataAccessObject
    {
        /// <summary>
        /// ToObject, Insert and Update build their SQL and read their columns by these strings, so
        /// a renamed column is changed here rather than in each query. The SelectBy overloads take
        /// column names from Constants.EquipmentTypeFields instead, so those enum member names must
        /// match these columns too.
        /// </summary>
        private static string _tableName = "EquipmentTypes";

        private static string _ID = "ID";
        private static string _Description = "Description";
        private static string _Capacity = "Capacity";
        private static string _HourTarget = "HourTarget";
        private static string _HourNotifFlag = "HourNotifFlag";
        private static string _KilometreNotifFlag = "KilometreNotifFlag";
        private static string _MonthNotifFlag = "MonthNotifFlag";
        private static string _ServiceCycleDays = "ServiceCycleDays";
        private static string _AutoRaiseNextJob = "AutoRaiseNextJob";

        /// <summary>
        /// Returns every row, in no guaranteed order, as a new list; an empty table yields an empty
        /// list rather than null.
        /// </summary>
        public static List<EquipmentType> SelectAll()
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            // The connection is disposed at the end of the block, after all rows have been copied
            // into objects, so the returned list does not depend on an open reader.
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return  LoadObjects(lstEquipmentTypes);
        }

        /// <summary>
        /// Looks up one equipment type by its key and returns null when no row matches.
        /// </summary>
        public static EquipmentType SelectById(int id)
        {
            EquipmentType objEquipmentType = new EquipmentType();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "ID", id);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row came back, the loop keeps overwriting, so the last row read
                // wins.
                while (reader.Read())
                {
                    objEquipmentType = ToObject(reader);
                }
            }

            // On a miss the freshly constructed object is left as it is, so this check relies on
            // its ID not being positive. A stored row with an ID of 0 or below would also come
            // back as null.
            if (objEquipmentType.ID > 0)
	        {
                return LoadObject(objEquipmentType);
	        }
            
            return null;
        }

        public static List<EquipmentType> SelectBy(Constants.EquipmentTypeFields fieldName, object value)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column name is spliced into the text from the enum's ToString, because SQL
                // parameters can hold only values; the compared value itself stays a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return  LoadObjects(lstEquipmentTypes);
        }

        public static List<EquipmentType> SelectBy(Constants.EquipmentTypeFields fieldName, string operatorType, object value)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return  LoadObjects(lstEquipmentTypes);
        }

        public static List<EquipmentType> SelectBy(Constants.EquipmentTypeFields fieldName1, string operatorType1, object value1, Constants.EquipmentTypeFields fieldName2, string operatorType2, object value2)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return  LoadObjects(lstEquipmentTypes);
        }

        /// <summary>
        /// joinOperand is placed between the two conditions exactly as given, so it must be a SQL
        /// word such as AND or OR.
        /// </summary>
        public static List<EquipmentType> SelectBy(Constants.EquipmentTypeFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.EquipmentTypeFields fieldName2, string operatorType2, object value2)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The extra spaces around the join word do not change how the SQL is parsed.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return  LoadObjects(lstEquipmentTypes);
        }

        /// <summary>
        /// Three conditions are combined left to right with joinOperand1 and joinOperand2, and no
        /// parentheses are added. Mixing the two words follows SQL precedence, where AND binds
        /// tighter: "a OR b AND c" is evaluated as "a OR (b AND c)".
        /// </summary>
        public static List<EquipmentType> SelectBy(Constants.EquipmentTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.EquipmentTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.EquipmentTypeFields fieldName3, string operatorType3, object value3)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return  LoadObjects(lstEquipmentTypes);
        }

        /// <summary>
        /// Equality filter plus ORDER BY sortField. No direction is given, so SQL sorts ascending,
        /// and LoadObjects keeps the order the database returned.
        /// </summary>
        public static List<EquipmentType> SelectBy(Constants.EquipmentTypeFields fieldName, object value, Constants.EquipmentTypeFields sortField)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(lstEquipmentTypes);
        }

        /// <summary>
        /// Operator form of the sorted select; the operator comes from CheckOperator, and the
        /// ordering is ascending on sortField.
        /// </summary>
        public static List<EquipmentType> SelectBy(Constants.EquipmentTypeFields fieldName, string operatorType, object value, Constants.EquipmentTypeFields sortField)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    lstEquipmentTypes.Add(ToObject(reader));
                }
            }

            return  LoadObjects(lstEquipmentTypes);
        }

        /// <summary>
        /// Inserts a new row and writes the generated key to the ID property of the object passed
        /// by ref. Any ID already set on the object is ignored, because the INSERT column list
        /// leaves that column out.
        /// </summary>
        public static bool Insert(ref EquipmentType equipmenttype)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() returns the identity value generated in the current scope, so
                // an insert on another connection cannot change the ID reported here. It is copied
                // into the @ID output parameter in the same batch.
                string sql = "INSERT INTO " + _tableName + " (" + _Description + ", " + _Capacity + ", " + _HourTarget + ", " + _HourNotifFlag + ", " + _KilometreNotifFlag + ", " + _MonthNotifFlag + ", " + _ServiceCycleDays + ", " + _AutoRaiseNextJob + ") VALUES (@Description, @Capacity, @HourTarget, @HourNotifFlag, @KilometreNotifFlag, @MonthNotifFlag, @ServiceCycleDays, @AutoRaiseNextJob) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "Description", equipmenttype.Description);
                AddParameter(cmd, "Capacity", equipmenttype.Capacity);
                AddParameter(cmd, "HourTarget", equipmenttype.HourTarget);
                AddParameter(cmd, "HourNotifFlag", equipmenttype.HourNotifFlag);
                AddParameter(cmd, "KilometreNotifFlag", equipmenttype.KilometreNotifFlag);
                AddParameter(cmd, "MonthNotifFlag", equipmenttype.MonthNotifFlag);
                AddParameter(cmd, "ServiceCycleDays", equipmenttype.ServiceCycleDays);
                AddParameter(cmd, "AutoRaiseNextJob", equipmenttype.AutoRaiseNextJob);
                // An Int32 output parameter with no starting value, which the database fills when
                // the batch runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The reference is taken before execution so that the value can be read back after
                // ExecuteNonQuery returns.
                IDataParameter IdParameter = (IDataParameter)cmd.Parameters["ID"];


                conn.Open();
                result = cmd.ExecuteNonQuery();

                // Read after the command has run but still inside the using block; the cast
                // expects the output to hold an Int32.
                equipmenttype.ID = (int)IdParameter.Value;
            }

            // ExecuteNonQuery reports the rows affected by the INSERT, so true means the row was
            // written.
            return result > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID matches. Properties left unset on
        /// the object are written as they stand, not skipped.
        /// </summary>
        public static bool Update(EquipmentType equipmenttype)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _Capacity + "=@Capacity, " + _HourTarget + "=@HourTarget, " + _HourNotifFlag + "=@HourNotifFlag, " + _KilometreNotifFlag + "=@KilometreNotifFlag, " + _MonthNotifFlag + "=@MonthNotifFlag, " + _ServiceCycleDays + "=@ServiceCycleDays, " + _AutoRaiseNextJob + "=@AutoRaiseNextJob WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "ID", equipmenttype.ID);
                AddParameter(cmd, "Description", equipmenttype.Description);
                AddParameter(cmd, "Capacity", equipmenttype.Capacity);
                AddParameter(cmd, "HourTarget", equipmenttype.HourTarget);
                AddParameter(cmd, "HourNotifFlag", equipmenttype.HourNotifFlag);
                AddParameter(cmd, "KilometreNotifFlag", equipmenttype.KilometreNotifFlag);
                AddParameter(cmd, "MonthNotifFlag", equipmenttype.MonthNotifFlag);
                AddParameter(cmd, "ServiceCycleDays", equipmenttype.ServiceCycleDays);
                AddParameter(cmd, "AutoRaiseNextJob", equipmenttype.AutoRaiseNextJob);
                

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            // False when no row has that ID, so updating an object that was never inserted reports
            // failure rather than creating a row.
            return result > 0;
        }

        /// <summary>
        /// Only the ID of the passed object is used; its other properties play no part in the
        /// match.
        /// </summary>
        public static bool Delete(EquipmentType equipmenttype)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "ID", equipmenttype.ID);

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            // False when no row matched, for example when the row was already deleted.
            return result > 0;
        }

        /// <summary>
        /// Removes every row with no filter.
        /// </summary>
        public static bool DeleteAll()
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            // Also false when the table was already empty, not only when the delete fails.
            return result > 0;
        }

        /// <summary>
        /// Builds one object from the reader's current row, so callers must have called Read and
        /// got true first. Columns are read by name, so the column order of SELECT * does not
        /// matter.
        /// </summary>
        private static EquipmentType ToObject(IDataReader reader)
        {
            EquipmentType objEquipmentType = new EquipmentType();

            // ID is read without a DBNull check, so the key column must be non-null. Each value
            // goes through ToString and a parse: an integer 42 becomes "42" and then 42.
            objEquipmentType.ID = int.Parse(reader[_ID].ToString());
            
            // Nullable columns are copied only when they hold a value; for DBNull the property
            // keeps whatever the EquipmentType constructor gave it.
            if (reader[_Description] != DBNull.Value)
            {
                objEquipmentType.Description = reader[_Description].ToString();
            }
            
            if (reader[_Capacity] != DBNull.Value)
            {
                objEquipmentType.Capacity = int.Parse(reader[_Capacity].ToString());
            }
            
            if (reader[_HourTarget] != DBNull.Value)
            {
                objEquipmentType.HourTarget = decimal.Parse(reader[_HourTarget].ToString());
            }
            
            if (reader[_HourNotifFlag] != DBNull.Value)
            {
                objEquipmentType.HourNotifFlag = int.Parse(reader[_HourNotifFlag].ToString());
            }
            
            if (reader[_KilometreNotifFlag] != DBNull.Value)
            {
                objEquipmentType.KilometreNotifFlag = int.Parse(reader[_KilometreNotifFlag].ToString());
            }
            
            if (reader[_MonthNotifFlag] != DBNull.Value)
            {
                objEquipmentType.MonthNotifFlag = int.Parse(reader[_MonthNotifFlag].ToString());
            }
            
            if (reader[_ServiceCycleDays] != DBNull.Value)
            {
                objEquipmentType.ServiceCycleDays = int.Parse(reader[_ServiceCycleDays].ToString());
            }
            
            if (reader[_AutoRaiseNextJob] != DBNull.Value)
            {
                // bool.Parse accepts "True" or "False" in any letter case. A value whose text is
                // "1" would throw FormatException instead.
                objEquipmentType.AutoRaiseNextJob = bool.Parse(reader[_AutoRaiseNextJob].ToString());
            }
            

            return objEquipmentType;
        }

        /// <summary>
        /// Applied to the selected objects before they leave the class; it returns the same
        /// instance unchanged.
        /// </summary>
        private static EquipmentType LoadObject(EquipmentType equipmenttype)
        {
            return equipmenttype;
        }

        /// <summary>
        /// Passes each object through LoadObject into a new list of the same length and order; an
        /// empty input gives an empty list.
        /// </summary>
        private static List<EquipmentType> LoadObjects(List<EquipmentType> equipmenttypes)
        {
            List<EquipmentType> lstEquipmentTypes = new List<EquipmentType>();

            foreach (EquipmentType objEquipmentType in equipmenttypes)
            {
                lstEquipmentTypes.Add(LoadObject(objEquipmentType));
            }

            return lstEquipmentTypes;
        }
    }
}
