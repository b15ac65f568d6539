/*
 * Maps rows of the Suppliers table to Supplier objects and back through static methods, each of
 * which opens its own connection from DataConnection, builds one SQL command, binds values with
 * AddParameter and disposes the connection before returning. Every read turns each row into a
 * Supplier with ToObject while the connection is still open, then passes the results through
 * LoadObjects, or through LoadObject for a single match. The SelectBy overloads differ only in how
 * many conditions they combine, whether the joining word is fixed to AND or supplied by the
 * caller, and whether an ORDER BY is added. Writes return true when the database reports at least
 * one affected row, and Insert also copies the generated key back into the caller's object. Apart
 * from the fixed table and column names, no state is kept between calls.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// AddParameter and CheckOperator are called here without a qualifier and are not defined in
    /// this class, so they resolve through the DataAccessObject base. Every member is static, so
    /// callers never create an instance.
    /// </summary>
    public class Suppliers : DataAccessObject
    {
        /// <summary>
        /// Concatenated into every statement, so changing this one value points all queries,
        /// inserts, updates and deletes at a different table.
        /// </summary>
        private static string _tableName = "Suppliers";

        // Mapped Field Names
        private static string _ID = "ID";
        /// <summary>
        /// Each column name is used both in the SQL text and as the key for reader lookups in
        /// ToObject, so it must match the database column exactly. ID is left out of the insert
        /// column list because the database assigns it; in the update it appears only in the WHERE
        /// clause.
        /// </summary>
        private static string _SupplierCode = "SupplierCode";
        private static string _ABN = "ABN";
        private static string _SupplierName = "SupplierName";
        private static string _Address1 = "Address1";
        private static string _Address2 = "Address2";
        private static string _Suburb = "Suburb";
        private static string _PostCode = "PostCode";
        private static string _State = "State";
        private static string _Phone = "Phone";
        private static string _Mobile = "Mobile";
        private static string _Fax = "Fax";
        private static string _Email = "Email";
        private static string _Skype = "Skype";
        private static string _Web = "Web";
        private static string _ContactID = "ContactID";
        private static string _Terms = "Terms";
        private static string _BankBSB = "BankBSB";
        private static string _BankAccountNum = "BankAccountNum";
        private static string _Registered4GST = "Registered4GST";
        private static string _SupplierTypeID = "SupplierTypeID";
        private static string _Active = "Active";
        private static string _NumBeds = "NumBeds";
        

        /// <summary>
        /// Returns every row as a Supplier. When the table is empty, the result is an empty list,
        /// not null.
        /// </summary>
        public static List<Supplier> SelectAll()
        {
            List<Supplier> lstObject = new List<Supplier>();
            // The using block disposes the connection when the block ends, including when an
            // exception is thrown.
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    // Rows are copied into Supplier objects inside the using block, because the
                    // reader cannot be read once the connection has been disposed.
                    lstObject.Add(ToObject(rdr));
                }
            }
            return LoadObjects(lstObject);
        }

        /// <summary>
        /// Looks up one supplier by key and returns null when no row has that ID.
        /// </summary>
        public static Supplier SelectById(int id)
        {
            // Starts as a fresh Supplier, so if no row matches, the ID check below sees the ID of
            // an unfilled object.
            Supplier objectInstance = new Supplier();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                // The statement contains the placeholder @ID, while the parameter is bound under
                // the plain name "ID"; the other commands in this class that use a key bind it the
                // same way.
                string sqlSelect = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                AddParameter(cmd, "ID", id);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                // If more than one row came back, each pass would overwrite the last, so the final
                // row wins; with a key column, at most one row is expected.
                while (rdr.Read())
                {
                    objectInstance = ToObject(rdr);
                }

            }
            // Only a positive ID counts as found. A row stored with an ID of zero or below is also
            // reported as null.
            if (objectInstance.ID > 0)
            {
                return LoadObject(objectInstance);
            }
            else
            {
                return null;
            }
        }

        public static List<Supplier> SelectBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, object value)
        {
            List<Supplier> lstObject = new List<Supplier>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                // The value is always sent as a parameter and never spliced into the text. Only
                // the column name and operator become part of the SQL.
                AddParameter(cmd, "@value", value);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    lstObject.Add(ToObject(rdr));
                }

            }
            return LoadObjects(lstObject);
        }


        public static List<Supplier> SelectBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, string operatorType, object value)
        {
            List<Supplier> lstObject = new List<Supplier>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                AddParameter(cmd, "@value", value);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    lstObject.Add(ToObject(rdr));
                }

            }
            return LoadObjects(lstObject);
        }

        /// <summary>
        /// Two conditions, always joined with AND, so a row must satisfy both.
        /// </summary>
        public static List<Supplier> SelectBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName1, string operatorType1, object value1,
                                                          NorlaVio.BusinessEntities.Constants.SupplierFields fieldName2, string operatorType2, object value2)
        {
            List<Supplier> lstObject = new List<Supplier>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                // The two values are bound as @value1 and @value2, matching the order of the
                // conditions in the text.
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " +
                                    fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " +
                                    fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    lstObject.Add(ToObject(rdr));
                }

            }
            return LoadObjects(lstObject);
        }

        public static List<Supplier> SelectBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName1, string operatorType1, object value1,
                                      string joinOperand,
                                      NorlaVio.BusinessEntities.Constants.SupplierFields fieldName2, string operatorType2, object value2)
        {
            List<Supplier> lstObject = new List<Supplier>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                // The doubled space after @value1 makes no difference to the SQL.
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " +
                                    fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " +
                                    fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    lstObject.Add(ToObject(rdr));
                }

            }
            return LoadObjects(lstObject);
        }

        /// <summary>
        /// Three conditions with two caller-chosen joins and no parentheses, so standard SQL
        /// precedence decides the grouping. For example, joinOperand1 "OR" and joinOperand2 "AND"
        /// evaluate as c1 OR (c2 AND c3), because AND binds tighter than OR.
        /// </summary>
        public static List<Supplier> SelectBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName1, string operatorType1, object value1,
                                      string joinOperand1,
                                      NorlaVio.BusinessEntities.Constants.SupplierFields fieldName2, string operatorType2, object value2,
                                      string joinOperand2,
                                      NorlaVio.BusinessEntities.Constants.SupplierFields fieldName3, string operatorType3, object value3)
        {
            List<Supplier> lstObject = new List<Supplier>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " +
                                    fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " +
                                    fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " +
                                    fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                // Each value is bound under the placeholder with the same number as its condition.
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    lstObject.Add(ToObject(rdr));
                }

            }
            return LoadObjects(lstObject);
        }

        /// <summary>
        /// Equality filter with the results sorted on sortField. The enum name is appended after
        /// ORDER BY, so the order is ascending unless the database defaults differently.
        /// </summary>
        public static List<Supplier> SelectBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, object value, NorlaVio.BusinessEntities.Constants.SupplierFields sortField)
        {
            List<Supplier> lstObject = new List<Supplier>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                AddParameter(cmd, "@value", value);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    lstObject.Add(ToObject(rdr));
                }

            }
            return LoadObjects(lstObject);
        }

        /// <summary>
        /// Combines the operator-based filter with an ORDER BY on sortField.
        /// </summary>
        public static List<Supplier> SelectBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.SupplierFields sortField)
        {
            List<Supplier> lstObject = new List<Supplier>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(cnn, sqlSelect);
                AddParameter(cmd, "@value", value);
                cnn.Open();
                IDataReader rdr = cmd.ExecuteReader();
                while (rdr.Read())
                {
                    lstObject.Add(ToObject(rdr));
                }

            }
            return LoadObjects(lstObject);
        }

        /// <summary>
        /// Takes the supplier by ref and sets its ID to the key the database generated for the new
        /// row.
        /// </summary>
        public static bool Insert(ref Supplier supplier)
        {
            int result = 0;
            using (IDbConnection cnn = DataConnection.Connection())
            {

                // SET @ID = SCOPE_IDENTITY() runs in the same batch as the INSERT, so @ID receives
                // the identity value created by this statement and not by inserts elsewhere.
                string sqlInsert = "INSERT INTO " + _tableName + " (" +
                    _SupplierCode + ", " +
                    _ABN + ", " +
                    _SupplierName + ", " +
                    _Address1 + ", " +
                    _Address2 + ", " +
                    _Suburb + ", " +
                    _PostCode + ", " +
                    _State + ", " +
                    _Phone + ", " +
                    _Mobile + ", " +
                    _Fax + ", " +
                    _Email + ", " +
                    _Skype + ", " +
                    _Web + ", " +
                    _ContactID + ", " +
                    _Terms + ", " +
                    _BankBSB + ", " +
                    _BankAccountNum + ", " +
                    _Registered4GST + ", " +
                    _SupplierTypeID + ", " +
                    _Active + ", " +
                    _NumBeds + ") VALUES (" +

                    "@SupplierCode, " +
                    "@ABN, " +
                    "@SupplierName, " +
                    "@Address1, " +
                    "@Address2, " +
                    "@Suburb, " +
                    "@PostCode, " +
                    "@State, " +
                    "@Phone, " +
                    "@Mobile, " +
                    "@Fax, " +
                    "@Email, " +
                    "@Skype, " +
                    "@Web, " +
                    "@ContactID, " +
                    "@Terms, " +
                    "@BankBSB, " +
                    "@BankAccountNum, " +
                    "@Registered4GST, " +
                    "@SupplierTypeID, " +
                    "@Active, " +
                    "@NumBeds) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(cnn, sqlInsert);
                // Parameter names are passed without the @ prefix, matching the placeholders in
                // the statement above one for one.
                AddParameter(cmd, "SupplierCode", supplier.SupplierCode);
                AddParameter(cmd, "ABN", supplier.ABN);
                AddParameter(cmd, "SupplierName", supplier.SupplierName);
                AddParameter(cmd, "Address1", supplier.Address1);
                AddParameter(cmd, "Address2", supplier.Address2);
                AddParameter(cmd, "Suburb", supplier.Suburb);
                AddParameter(cmd, "PostCode", supplier.PostCode);
                AddParameter(cmd, "State", supplier.State);
                AddParameter(cmd, "Phone", supplier.Phone);
                AddParameter(cmd, "Mobile", supplier.Mobile);
                AddParameter(cmd, "Fax", supplier.Fax);
                AddParameter(cmd, "Email", supplier.Email);
                AddParameter(cmd, "Skype", supplier.Skype);
                AddParameter(cmd, "Web", supplier.Web);
                AddParameter(cmd, "ContactID", supplier.ContactID);
                AddParameter(cmd, "Terms", supplier.Terms);
                AddParameter(cmd, "BankBSB", supplier.BankBSB);
                AddParameter(cmd, "BankAccountNum", supplier.BankAccountNum);
                AddParameter(cmd, "Registered4GST", supplier.Registered4GST);
                AddParameter(cmd, "SupplierTypeID", supplier.SupplierTypeID);
                AddParameter(cmd, "Active", supplier.Active);
                AddParameter(cmd, "NumBeds", supplier.NumBeds);

                // Registered as an Int32 output parameter with no input value, so the command can
                // hand back the key the database assigned.
                AddParameter(cmd, "ID", (Object)null, DbType.Int32, ParameterDirection.Output);
                // Looked up by the same name "ID" under which it was just added.
                IDataParameter objectID = (IDataParameter)cmd.Parameters["ID"];

                cnn.Open();
                // Returns the number of rows the INSERT affected. The output value is filled only
                // once the command has run.
                result = cmd.ExecuteNonQuery();
                // Read only after ExecuteNonQuery, because the output parameter holds the new key
                // only once execution has completed.
                supplier.ID = (int)objectID.Value;
            }
            // Returns true when at least one row was inserted.
            return result > 0 ? true : false;
        }

        /// <summary>
        /// Overwrites every stored column of the row whose ID matches supplier.ID with the object's
        /// current values.
        /// </summary>
        public static bool Update(Supplier supplier)
        {
            int result = 0;
            using (IDbConnection cnn = DataConnection.Connection())
            {
                // Every column is written, so any property left at its default on the object
                // replaces what is stored.
                string sqlUpdate = "UPDATE " + _tableName + " SET " +
                        _SupplierCode + "=@SupplierCode, " +
                        _ABN + "=@ABN, " +
                        _SupplierName + "=@SupplierName, " +
                        _Address1 + "=@Address1, " +
                        _Address2 + "=@Address2, " +
                        _Suburb + "=@Suburb, " +
                        _PostCode + "=@PostCode, " +
                        _State + "=@State, " +
                        _Phone + "=@Phone, " +
                        _Mobile + "=@Mobile, " +
                        _Fax + "=@Fax, " +
                        _Email + "=@Email, " +
                        _Skype + "=@Skype, " +
                        _Web + "=@Web, " +
                        _ContactID + "=@ContactID, " +
                        _Terms + "=@Terms, " +
                        _BankBSB + "=@BankBSB, " +
                        _BankAccountNum + "=@BankAccountNum, " +
                        _Registered4GST + "=@Registered4GST, " +
                        _SupplierTypeID + "=@SupplierTypeID, " +
                        _Active + "=@Active, " +
                        _NumBeds + "=@NumBeds WHERE " +
                        _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(cnn, sqlUpdate);
                // The key is bound first; the order parameters are added in does not matter
                // because each is matched by name.
                AddParameter(cmd, "ID", supplier.ID);
                AddParameter(cmd, "SupplierCode", supplier.SupplierCode);
                AddParameter(cmd, "ABN", supplier.ABN);
                AddParameter(cmd, "SupplierName", supplier.SupplierName);
                AddParameter(cmd, "Address1", supplier.Address1);
                AddParameter(cmd, "Address2", supplier.Address2);
                AddParameter(cmd, "Suburb", supplier.Suburb);
                AddParameter(cmd, "PostCode", supplier.PostCode);
                AddParameter(cmd, "State", supplier.State);
                AddParameter(cmd, "Phone", supplier.Phone);
                AddParameter(cmd, "Mobile", supplier.Mobile);
                AddParameter(cmd, "Fax", supplier.Fax);
                AddParameter(cmd, "Email", supplier.Email);
                AddParameter(cmd, "Skype", supplier.Skype);
                AddParameter(cmd, "Web", supplier.Web);
                AddParameter(cmd, "ContactID", supplier.ContactID);
                AddParameter(cmd, "Terms", supplier.Terms);
                AddParameter(cmd, "BankBSB", supplier.BankBSB);
                AddParameter(cmd, "BankAccountNum", supplier.BankAccountNum);
                AddParameter(cmd, "Registered4GST", supplier.Registered4GST);
                AddParameter(cmd, "SupplierTypeID", supplier.SupplierTypeID);
                AddParameter(cmd, "Active", supplier.Active);
                AddParameter(cmd, "NumBeds", supplier.NumBeds);

                cnn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row has the given ID, since zero rows are affected.
            return result > 0 ? true : false;
        }

        /// <summary>
        /// Removes the row whose ID matches supplier.ID; nothing else on the object is read.
        /// </summary>
        public static bool Delete(Supplier supplier)
        {
            int result = 0;
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlDelete = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cnn, sqlDelete);
                AddParameter(cmd, "ID", supplier.ID);
                cnn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row had that ID.
            return result > 0 ? true : false;
        }

        /// <summary>
        /// Removes every row in the table with one unfiltered DELETE.
        /// </summary>
        public static bool DeleteAll()
        {
            int result = 0;
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sqlDelete = string.Format("DELETE FROM {0}", _tableName);
                IDbCommand cmd = DataConnection.Command(cnn, sqlDelete);
                cnn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when the table was already empty, because zero rows are affected.
            return result > 0 ? true : false;
        }



        /// <summary>
        /// Builds a Supplier from the reader's current row. A column holding DBNull leaves the
        /// matching property at the value a new Supplier has.
        /// </summary>
        private static Supplier ToObject(IDataReader reader)
        {
            Supplier supplier = new Supplier();
            // ID is parsed without a DBNull check. DBNull.Value.ToString() gives an empty string,
            // and int.Parse of an empty string throws a FormatException.
            supplier.ID = int.Parse(reader[_ID].ToString());
            // String columns are copied through ToString() only when they are not DBNull.
            if (reader[_SupplierCode] != DBNull.Value) { supplier.SupplierCode = reader[_SupplierCode].ToString(); }
            if (reader[_ABN] != DBNull.Value) { supplier.ABN = reader[_ABN].ToString(); }
            if (reader[_SupplierName] != DBNull.Value) { supplier.SupplierName = reader[_SupplierName].ToString(); }
            if (reader[_Address1] != DBNull.Value) { supplier.Address1 = reader[_Address1].ToString(); }
            if (reader[_Address2] != DBNull.Value) { supplier.Address2 = reader[_Address2].ToString(); }
            if (reader[_Suburb] != DBNull.Value) { supplier.Suburb = reader[_Suburb].ToString(); }
            if (reader[_PostCode] != DBNull.Value) { supplier.PostCode = reader[_PostCode].ToString(); }
            if (reader[_State] != DBNull.Value) { supplier.State = reader[_State].ToString(); }
            if (reader[_Phone] != DBNull.Value) { supplier.Phone = reader[_Phone].ToString(); }
            if (reader[_Mobile] != DBNull.Value) { supplier.Mobile = reader[_Mobile].ToString(); }
            if (reader[_Fax] != DBNull.Value) { supplier.Fax = reader[_Fax].ToString(); }
            if (reader[_Email] != DBNull.Value) { supplier.Email = reader[_Email].ToString(); }
            if (reader[_Skype] != DBNull.Value) { supplier.Skype = reader[_Skype].ToString(); }
            if (reader[_Web] != DBNull.Value) { supplier.Web = reader[_Web].ToString(); }
            // Numeric columns are turned into text and parsed back. A stored 42 becomes "42" and
            // then the integer 42.
            if (reader[_ContactID] != DBNull.Value) { supplier.ContactID = int.Parse(reader[_ContactID].ToString()); }
            if (reader[_Terms] != DBNull.Value) { supplier.Terms = reader[_Terms].ToString(); }
            if (reader[_BankBSB] != DBNull.Value) { supplier.BankBSB = reader[_BankBSB].ToString(); }
            if (reader[_BankAccountNum] != DBNull.Value) { supplier.BankAccountNum = reader[_BankAccountNum].ToString(); }
            // A Boolean column value gives "True" or "False" through ToString(), and bool.Parse
            // accepts both. The same applies to Active below.
            if (reader[_Registered4GST] != DBNull.Value) { supplier.Registered4GST = bool.Parse(reader[_Registered4GST].ToString()); }
            if (reader[_SupplierTypeID] != DBNull.Value) { supplier.SupplierTypeID = int.Parse(reader[_SupplierTypeID].ToString()); }
            if (reader[_Active] != DBNull.Value) { supplier.Active = bool.Parse(reader[_Active].ToString()); }
            if (reader[_NumBeds] != DBNull.Value) { supplier.NumBeds = int.Parse(reader[_NumBeds].ToString()); }
            return supplier;
        }

        /// <summary>
        /// Returns the object it is given, unchanged. Every read passes through here before its
        /// results reach the caller.
        /// </summary>
        private static Supplier LoadObject(Supplier supplier)
        {
            return supplier;
        }

        /// <summary>
        /// Builds a new list by passing each Supplier through LoadObject, keeping the order of the
        /// input. An empty input gives an empty list.
        /// </summary>
        private static List<Supplier> LoadObjects(List<Supplier> suppliers)
        {
            List<Supplier> lstSupplier = new List<Supplier>();
            foreach (Supplier supplierNotMapped in suppliers)
            {
                lstSupplier.Add(LoadObject(supplierNotMapped));
            }
            return lstSupplier;
        }
    }
}
