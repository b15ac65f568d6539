/*
 * Maps rows of the KeyRegisters table to KeyRegister objects and back, using SQL text built from
 * the column-name fields below. Each public method gets its own connection from DataConnection
 * inside a using block, binds values through AddParameter, opens the connection and runs one
 * statement. Every read sends each row through ToObject and then through LoadObject or LoadObjects
 * before returning. Insert writes the database-generated key back into the caller's object, while
 * Update and Delete find the row by ID alone.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class KeyRegisters : DataAccessObject
    {
        /// <summary>
        /// Table and column names that every query is built from; ToObject reads reader columns by
        /// these same names, so renaming a database column means changing its field here.
        /// </summary>
        private static string _tableName = "KeyRegisters";
        private static string _ID = "ID";
        private static string _KeyNum = "KeyNum";
        private static string _Area = "Area";
        private static string _LockNum = "LockNum";
        private static string _Building = "Building";
        private static string _Brand = "Brand";
        private static string _IssuedTo = "IssuedTo";
        private static string _IssueDate = "IssueDate";
        private static string _ReturnDate = "ReturnDate";


        /// <summary>
        /// Returns every row of the table; the query has no ORDER BY, so the order is whatever the
        /// database gives, and an empty table yields an empty list rather than null.
        /// </summary>
        public static List<KeyRegister> SelectAll()
        {

    			List<KeyRegister> odoKeyRegisters = new List<KeyRegister>();

			using(IDbConnection cnnKeyRegisters = DataConnection.Connection())
            {
                string qryKeyRegisters = "SELECT * FROM " + _tableName;
                IDbCommand cmdKeyRegisters = DataConnection.Command(cnnKeyRegisters, qryKeyRegisters);
                cnnKeyRegisters.Open();
                IDataReader idrKeyRegisters = cmdKeyRegisters.ExecuteReader();
                while (idrKeyRegisters.Read())
                {
                    odoKeyRegisters.Add(ToObject(idrKeyRegisters));
                }
            }

            return LoadObjects(odoKeyRegisters);
        }

        /// <summary>
        /// Returns the row whose ID equals id, or null when no such row is read.
        /// </summary>
        public static KeyRegister SelectById(int id)
        {
            // This placeholder keeps KeyRegister's default ID if the reader yields no row, and the
            // check after the using block turns that case into null.
            KeyRegister odoKeyRegister = new KeyRegister();

            using (IDbConnection cnnKeyRegister = DataConnection.Connection())
            {
                string qryKeyRegister = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmdKeyRegister = DataConnection.Command(cnnKeyRegister, qryKeyRegister);
                AddParameter(cmdKeyRegister, "ID", id);
                cnnKeyRegister.Open();
                IDataReader idrKeyRegister = cmdKeyRegister.ExecuteReader();
                // ID is matched by equality, so at most one row is expected; if several came back,
                // each would overwrite the previous one and the last read would be returned.
                while (idrKeyRegister.Read())
                {
                    odoKeyRegister = ToObject(idrKeyRegister);
                }
            }

            // Any ID of zero or below counts as not found, so a stored row carrying such an ID
            // would also come back as null.
            if (odoKeyRegister.ID> 0)
                return LoadObject(odoKeyRegister);
            else
                return null;
        }

        public static List<KeyRegister> SelectBy(Constants.KeyRegisterFields fieldName, object value)
        {
                    List<KeyRegister> odoKeyRegisters = new List<KeyRegister>();

            using (IDbConnection cnnKeyRegisters = DataConnection.Connection())
            {
                string qryKeyRegisters ="SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmdKeyRegisters = DataConnection.Command(cnnKeyRegisters, qryKeyRegisters);
                AddParameter(cmdKeyRegisters, "@value", value);

                cnnKeyRegisters.Open();
                        				IDataReader idrKeyRegisters = cmdKeyRegisters.ExecuteReader();
                        				while (idrKeyRegisters.Read())
                        				{
                        					odoKeyRegisters.Add(ToObject(idrKeyRegisters));
                        				}


            }

            return LoadObjects(odoKeyRegisters);
        }

        public static List<KeyRegister> SelectBy(Constants.KeyRegisterFields fieldName, string operatorType, object value)
        {
                    List<KeyRegister> odoKeyRegisters = new List<KeyRegister>();

            using (IDbConnection cnnKeyRegisters = DataConnection.Connection())
            {
                string qryKeyRegisters ="SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmdKeyRegisters = DataConnection.Command(cnnKeyRegisters, qryKeyRegisters);
                AddParameter(cmdKeyRegisters, "@value", value);

                cnnKeyRegisters.Open();
                        				IDataReader idrKeyRegisters = cmdKeyRegisters.ExecuteReader();
                        				while (idrKeyRegisters.Read())
                        				{
                        					odoKeyRegisters.Add(ToObject(idrKeyRegisters));
                        				}


            }

            return LoadObjects(odoKeyRegisters);
        }

        /// <summary>
        /// Equality filter sorted on sortField's name; no direction is written, so SQL sorts
        /// ascending.
        /// </summary>
        public static List<KeyRegister> SelectBy(Constants.KeyRegisterFields fieldName, object value, Constants.KeyRegisterFields sortField)
        {
                    List<KeyRegister> odoKeyRegisters = new List<KeyRegister>();

            using (IDbConnection cnnKeyRegisters = DataConnection.Connection())
            {
                string qryKeyRegisters ="SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmdKeyRegisters = DataConnection.Command(cnnKeyRegisters, qryKeyRegisters);
                AddParameter(cmdKeyRegisters, "@value", value);

                cnnKeyRegisters.Open();
                        				IDataReader idrKeyRegisters = cmdKeyRegisters.ExecuteReader();
                        				while (idrKeyRegisters.Read())
                        				{
                        					odoKeyRegisters.Add(ToObject(idrKeyRegisters));
                        				}


            }

            return LoadObjects(odoKeyRegisters);
        }

        /// <summary>
        /// Joins the operator filter of the three-argument overload with the ascending sort of the
        /// sorted overload in one query.
        /// </summary>
        public static List<KeyRegister> SelectBy(Constants.KeyRegisterFields fieldName, string operatorType, object value, Constants.KeyRegisterFields sortField)
        {
                    List<KeyRegister> odoKeyRegisters = new List<KeyRegister>();

            using (IDbConnection cnnKeyRegisters = DataConnection.Connection())
            {
		string qryKeyRegisters = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmdKeyRegisters = DataConnection.Command(cnnKeyRegisters, qryKeyRegisters);
                AddParameter(cmdKeyRegisters, "@value", value);

                cnnKeyRegisters.Open();
                        				IDataReader idrKeyRegisters = cmdKeyRegisters.ExecuteReader();
                        				while (idrKeyRegisters.Read())
                        				{
                        					odoKeyRegisters.Add(ToObject(idrKeyRegisters));
                        				}


            }

            return LoadObjects(odoKeyRegisters);
        }

        /// <summary>
        /// Adds a row built from keyregister and returns true when the statement reported an
        /// affected row. ID is not in the column list, so the database assigns it.
        /// </summary>
        public static bool Insert(ref KeyRegister keyregister)
        {
            int i = 0;

            using (IDbConnection cnnKeyRegister = DataConnection.Connection())
            {
                // The INSERT and the SET run as one batch, so SCOPE_IDENTITY() returns the
                // identity created by this INSERT in this scope and copies it into the output
                // parameter @ID.
                string qryKeyRegister = "INSERT INTO " + _tableName + " (" +
                    _KeyNum + ", " +
                    _Area + ", " +
                    _LockNum + ", " +
                    _Building + ", " +
                    _Brand + ", " +
                    _IssuedTo + ", " +
                    _IssueDate + ", " +
                    _ReturnDate + ") " +
                    "VALUES (@KeyNum, @Area, @LockNum, @Building, @Brand, @IssuedTo, @IssueDate, @ReturnDate) " +
                    "SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmdKeyRegister = DataConnection.Command(cnnKeyRegister, qryKeyRegister);
                AddParameter(cmdKeyRegister, "KeyNum", keyregister.KeyNum);
                AddParameter(cmdKeyRegister, "Area", keyregister.Area);
                AddParameter(cmdKeyRegister, "LockNum", keyregister.LockNum);
                AddParameter(cmdKeyRegister, "Building", keyregister.Building);
                AddParameter(cmdKeyRegister, "Brand", keyregister.Brand);
                AddParameter(cmdKeyRegister, "IssuedTo", keyregister.IssuedTo);
                AddParameter(cmdKeyRegister, "IssueDate", keyregister.IssueDate);
                AddParameter(cmdKeyRegister, "ReturnDate", keyregister.ReturnDate);
                // Output parameter with no input value; the server fills it when the batch runs.
                AddParameter(cmdKeyRegister, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter is fetched before execution so its Value can be read once
                // ExecuteNonQuery returns.
                IDataParameter primaryKeyParam = (IDataParameter)cmdKeyRegister.Parameters["ID"];
                cnnKeyRegister.Open();
                i = cmdKeyRegister.ExecuteNonQuery();
                // Stores the generated key on the caller's object so it can be used for a later
                // Update or Delete; the cast expects the output to hold an integer.
                keyregister.ID = (int)primaryKeyParam.Value;
            }

            return i > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID equals keyregister.ID with the
        /// object's current values. Returns false when no row has that ID, because zero rows are
        /// then affected.
        /// </summary>
        public static bool Update(KeyRegister keyregister)
        {
            int i = 0;

            using (IDbConnection cnnKeyRegister = DataConnection.Connection())
            {
                string qryKeyRegister = "UPDATE " + _tableName + " SET " +
                    _KeyNum + "=@KeyNum, " +
                    _Area + "=@Area, " +
                    _LockNum + "=@LockNum, " +
                    _Building + "=@Building, " +
                    _Brand + "=@Brand, " +
                    _IssuedTo + "=@IssuedTo, " +
                    _IssueDate + "=@IssueDate, " +
                    _ReturnDate + "=@ReturnDate " +
                    "WHERE " + _ID + "=@ID";

                IDbCommand cmdKeyRegister = DataConnection.Command(cnnKeyRegister, qryKeyRegister);
// Parameters are bound by name, so their order here need not follow the order of the SET list.
AddParameter(cmdKeyRegister, "ID", keyregister.ID);
AddParameter(cmdKeyRegister, "KeyNum", keyregister.KeyNum);
AddParameter(cmdKeyRegister, "Area", keyregister.Area);
AddParameter(cmdKeyRegister, "LockNum", keyregister.LockNum);
AddParameter(cmdKeyRegister, "Building", keyregister.Building);
AddParameter(cmdKeyRegister, "Brand", keyregister.Brand);
AddParameter(cmdKeyRegister, "IssuedTo", keyregister.IssuedTo);
AddParameter(cmdKeyRegister, "IssueDate", keyregister.IssueDate);
AddParameter(cmdKeyRegister, "ReturnDate", keyregister.ReturnDate);
    
                cnnKeyRegister.Open();
                i = cmdKeyRegister.ExecuteNonQuery();
            }

            return i > 0;
        }

        /// <summary>
        /// Only keyregister.ID is used to pick the row; all other properties are ignored. Returns
        /// true when a row was removed and false when no row had that ID.
        /// </summary>
        public static bool Delete(KeyRegister keyregister)
        {
            int i = 0;

            using (IDbConnection cnnKeyRegister = DataConnection.Connection())
            {
                string qryKeyRegister = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmdKeyRegister = DataConnection.Command(cnnKeyRegister, qryKeyRegister);
                AddParameter(cmdKeyRegister, "ID", keyregister.ID);

                cnnKeyRegister.Open();
                i = cmdKeyRegister.ExecuteNonQuery();
            }

            return i > 0;
        }

        /// <summary>
        /// Builds a KeyRegister from the reader's current row. Each nullable column is copied only
        /// when it is not DBNull; otherwise the property keeps the default that KeyRegister gives
        /// it.
        /// </summary>
        private static KeyRegister ToObject(IDataReader reader)
        {
            KeyRegister keyregister = new KeyRegister();

    // ID has no DBNull check and goes through its text form into int.Parse, so the column must
    // always hold an integer value.
    keyregister.ID = int.Parse(reader[_ID].ToString());
    if(reader[_KeyNum]!=DBNull.Value)
        keyregister.KeyNum =reader[_KeyNum].ToString();
    if(reader[_Area]!=DBNull.Value)
        keyregister.Area =reader[_Area].ToString();
    if(reader[_LockNum]!=DBNull.Value)
        keyregister.LockNum =reader[_LockNum].ToString();
    if(reader[_Building]!=DBNull.Value)
        keyregister.Building =reader[_Building].ToString();
    if(reader[_Brand]!=DBNull.Value)
        keyregister.Brand =reader[_Brand].ToString();
    if(reader[_IssuedTo]!=DBNull.Value)
        keyregister.IssuedTo =reader[_IssuedTo].ToString();
    // Dates go through ToString and back through DateTime.Parse, both using the current culture,
    // so the round trip relies on that culture staying the same during the call.
    if(reader[_IssueDate]!=DBNull.Value)
        keyregister.IssueDate = DateTime.Parse(reader[_IssueDate].ToString());
    if(reader[_ReturnDate]!=DBNull.Value)
        keyregister.ReturnDate = DateTime.Parse(reader[_ReturnDate].ToString());

            return keyregister;
        }

       


        /// <summary>
        /// Returns its argument unchanged; every single-row result passes through it, and
        /// LoadObjects calls it for each element.
        /// </summary>
        private static KeyRegister LoadObject(KeyRegister keyregister)
        {
            return keyregister;
        }
        
        /// <summary>
        /// Builds a new list holding the same objects in the same order, each passed through
        /// LoadObject; an empty input list gives an empty output list.
        /// </summary>
        private static List<KeyRegister> LoadObjects(List<KeyRegister> keyregisters)
        {
            List<KeyRegister> objectObjects = new List<KeyRegister>();

            foreach (KeyRegister so in keyregisters)
            {
                objectObjects.Add(LoadObject(so));
            }

            return objectObjects;
        }
    }
}
