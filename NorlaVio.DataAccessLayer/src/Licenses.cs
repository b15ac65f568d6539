/*
 * Reads and writes rows of the Licenses table as entity objects of the same simple name, building
 * each SQL statement from the column-name fields declared below. Every public method gets a fresh
 * connection from DataConnection in a using block, binds its values with AddParameter, opens the
 * connection and runs one command. Query results go row by row through ToObject and are then
 * handed back through LoadObject or LoadObjects. Insert copies the identity produced by the
 * database into the caller's object, while Update and Delete locate the target row by its ID only.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Inside this class the name Licenses means the class itself, so the entity type has to be
	/// written with its full namespace throughout.
	/// </summary>
	public class Licenses : DataAccessObject
    {
        /// <summary>
        /// Table and column names shared by the query builders and by ToObject; each must match the
        /// database exactly, since the reader looks columns up by these strings.
        /// </summary>
        private static string _tableName = "Licenses";
        private static string _ID = "ID";
		private static string _EmpID = "EmpID";
		private static string _LicenseType = "LicenseType";
		private static string _EquipmentTypeID = "EquipmentTypeID";
		private static string _LicenseDetails = "LicenseDetails";
		private static string _AcquiredDate = "AcquiredDate";
		private static string _RenewalDate = "RenewalDate";
		private static string _AuthorisedBy = "AuthorisedBy";
		private static string _DocID = "DocID";


        /// <summary>
        /// Loads all rows with no filter or ORDER BY, so order is up to the database; an empty
        /// table gives an empty list, not null.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Licenses> SelectAll()
        {

    			List<NorlaVio.BusinessEntities.Licenses> odoLicensess = new List<NorlaVio.BusinessEntities.Licenses>();

			using(IDbConnection cnnLicenses = DataConnection.Connection())
            {
                string qryLicenses = "SELECT * FROM " + _tableName;
                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                cnnLicenses.Open();
                IDataReader idrLicenses = cmdLicenses.ExecuteReader();
                while (idrLicenses.Read())
                {
                    odoLicensess.Add(ToObject(idrLicenses));
                }
            }

            return LoadObjects(odoLicensess);
        }

        /// <summary>
        /// Looks up one license by primary key and returns it, or null when the query yields no
        /// row.
        /// </summary>
        public static NorlaVio.BusinessEntities.Licenses SelectById(int id)
        {
            // Starts as a new entity so that, when the reader returns nothing, its default ID
            // reaches the check below and the method returns null.
            NorlaVio.BusinessEntities.Licenses odoLicenses = new NorlaVio.BusinessEntities.Licenses();

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
                string qryLicenses = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                AddParameter(cmdLicenses, "ID", id);
                cnnLicenses.Open();
                IDataReader idrLicenses = cmdLicenses.ExecuteReader();
                // Should more than one row match, each read replaces the previous one and the last
                // row is returned.
                while (idrLicenses.Read())
                {
                    odoLicenses = ToObject(idrLicenses);
                }
            }

            // A non-positive ID is treated as not found, including on a row that was read but
            // stores such an ID.
            if (odoLicenses.ID> 0)
                return LoadObject(odoLicenses);
            else
                return null;
        }

        public static List<NorlaVio.BusinessEntities.Licenses> SelectBy(Constants.LicensesFields fieldName, object value)
        {
                    List<NorlaVio.BusinessEntities.Licenses> odoLicensess = new List<NorlaVio.BusinessEntities.Licenses>();

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
                string qryLicenses ="SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                AddParameter(cmdLicenses, "@value", value);

                cnnLicenses.Open();
                        				IDataReader idrLicenses = cmdLicenses.ExecuteReader();
                        				while (idrLicenses.Read())
                        				{
                        					odoLicensess.Add(ToObject(idrLicenses));
                        				}


            }

            return LoadObjects(odoLicensess);
        }

        public static List<NorlaVio.BusinessEntities.Licenses> SelectBy(Constants.LicensesFields fieldName, string operatorType, object value)
        {
                    List<NorlaVio.BusinessEntities.Licenses> odoLicensess = new List<NorlaVio.BusinessEntities.Licenses>();

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
                string qryLicenses ="SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + operatorType + " @value";
                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                AddParameter(cmdLicenses, "@value", value);

                cnnLicenses.Open();
                        				IDataReader idrLicenses = cmdLicenses.ExecuteReader();
                        				while (idrLicenses.Read())
                        				{
                        					odoLicensess.Add(ToObject(idrLicenses));
                        				}


            }

            return LoadObjects(odoLicensess);
        }

        /// <summary>
        /// Equality filter whose results are ordered by sortField's name; with no direction
        /// written, SQL sorts ascending.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Licenses> SelectBy(Constants.LicensesFields fieldName, object value, Constants.LicensesFields sortField)
        {
                    List<NorlaVio.BusinessEntities.Licenses> odoLicensess = new List<NorlaVio.BusinessEntities.Licenses>();

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
                string qryLicenses ="SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                AddParameter(cmdLicenses, "@value", value);

                cnnLicenses.Open();
                        				IDataReader idrLicenses = cmdLicenses.ExecuteReader();
                        				while (idrLicenses.Read())
                        				{
                        					odoLicensess.Add(ToObject(idrLicenses));
                        				}


            }

            return LoadObjects(odoLicensess);
        }

        /// <summary>
        /// Combines the caller-supplied operator of the three-argument overload with the ascending
        /// sort of the sorted overload.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Licenses> SelectBy(Constants.LicensesFields fieldName, string operatorType, object value, Constants.LicensesFields sortField)
        {
                    List<NorlaVio.BusinessEntities.Licenses> odoLicensess = new List<NorlaVio.BusinessEntities.Licenses>();

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
		string qryLicenses = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + operatorType + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                AddParameter(cmdLicenses, "@value", value);

                cnnLicenses.Open();
                        				IDataReader idrLicenses = cmdLicenses.ExecuteReader();
                        				while (idrLicenses.Read())
                        				{
                        					odoLicensess.Add(ToObject(idrLicenses));
                        				}


            }

            return LoadObjects(odoLicensess);
        }

        /// <summary>
        /// Inserts a new row from license's fields and returns true when the statement reported an
        /// affected row. ID is left out of the column list because the database generates it.
        /// </summary>
        public static bool Insert(ref NorlaVio.BusinessEntities.Licenses license)
        {
            int i = 0;

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
                // INSERT pairs the column list with the VALUES list by position, so both lists
                // must keep the same order even though the parameters themselves are bound by
                // name; the trailing SET copies SCOPE_IDENTITY(), the identity created by this
                // INSERT, into @ID within the same batch.
                string qryLicenses = "INSERT INTO " + _tableName + " (" +
                    _EmpID + ", " +
                    _LicenseType + ", " +
                    _LicenseDetails + ", " +
                    _EquipmentTypeID + ", " +
                    _AcquiredDate + ", " +
                    _RenewalDate + ", " +
                    _AuthorisedBy + ", " +
                    _DocID + ") " +
                    "VALUES (@EmpID, @LicenseType, @LicenseDetails, @EquipmentTypeID, @AcquiredDate, @RenewalDate, @AuthorisedBy, @DocID) " +
                    "SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                AddParameter(cmdLicenses, "EmpID", license.EmpID);
                AddParameter(cmdLicenses, "LicenseType", license.LicenseType);
                AddParameter(cmdLicenses, "LicenseDetails", license.LicenseDetails);
                AddParameter(cmdLicenses, "EquipmentTypeID", license.EquipmentTypeID);
                AddParameter(cmdLicenses, "AcquiredDate", license.AcquiredDate);
                AddParameter(cmdLicenses, "RenewalDate", license.RenewalDate);
                AddParameter(cmdLicenses, "AuthorisedBy", license.AuthorisedBy);
                AddParameter(cmdLicenses, "DocID", license.DocID);
                // Output parameter carrying no input value; the server writes the new key into it.
                AddParameter(cmdLicenses, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference to the output parameter is kept before execution so its Value can be
                // read after the command completes.
                IDataParameter primaryKeyParam = (IDataParameter)cmdLicenses.Parameters["ID"];
                cnnLicenses.Open();
                i = cmdLicenses.ExecuteNonQuery();
                // Copies the generated key onto the caller's object so later Update or Delete
                // calls target the new row; the int cast expects the output to hold an integer.
                license.ID = (int)primaryKeyParam.Value;
            }

            return i > 0;
        }

        /// <summary>
        /// Rewrites every non-key column of the row whose ID equals license.ID with the object's
        /// current values. Returns false when no row carries that ID, since ExecuteNonQuery then
        /// reports zero rows.
        /// </summary>
        public static bool Update(NorlaVio.BusinessEntities.Licenses license)
        {
            int i = 0;

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
                string qryLicenses = "UPDATE " + _tableName + " SET " +
                    _EmpID + "=@EmpID, " +
                    _LicenseType + "=@LicenseType, " +
                    _EquipmentTypeID + "=@EquipmentTypeID, " +
                    _LicenseDetails + "=@LicenseDetails, " +
                    _AcquiredDate + "=@AcquiredDate, " +
                    _RenewalDate + "=@RenewalDate, " +
                    _AuthorisedBy + "=@AuthorisedBy, " +
                    _DocID + "=@DocID " +
                    "WHERE " + _ID + "=@ID";

                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
// Binding is by parameter name, so this order does not have to follow the SET list.
AddParameter(cmdLicenses, "ID", license.ID);
AddParameter(cmdLicenses, "EmpID", license.EmpID);
AddParameter(cmdLicenses, "LicenseType", license.LicenseType);
AddParameter(cmdLicenses, "EquipmentTypeID", license.EquipmentTypeID);
AddParameter(cmdLicenses, "LicenseDetails", license.LicenseDetails);
AddParameter(cmdLicenses, "AcquiredDate", license.AcquiredDate);
AddParameter(cmdLicenses, "RenewalDate", license.RenewalDate);
AddParameter(cmdLicenses, "AuthorisedBy", license.AuthorisedBy);
AddParameter(cmdLicenses, "DocID", license.DocID);
    
                cnnLicenses.Open();
                i = cmdLicenses.ExecuteNonQuery();
            }

            return i > 0;
        }

        /// <summary>
        /// Selects the row to delete by license.ID alone; the other fields play no part. Returns
        /// true when a row was removed and false when none matched.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.Licenses license)
        {
            int i = 0;

            using (IDbConnection cnnLicenses = DataConnection.Connection())
            {
                string qryLicenses = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmdLicenses = DataConnection.Command(cnnLicenses, qryLicenses);
                AddParameter(cmdLicenses, "ID", license.ID);

                cnnLicenses.Open();
                i = cmdLicenses.ExecuteNonQuery();
            }

            return i > 0;
        }

        /// <summary>
        /// Turns the reader's current row into an entity. Nullable columns are assigned only when
        /// they are not DBNull, leaving the entity's own defaults in place otherwise.
        /// </summary>
        private static NorlaVio.BusinessEntities.Licenses ToObject(IDataReader reader)
        {
            NorlaVio.BusinessEntities.Licenses license = new NorlaVio.BusinessEntities.Licenses();

    // ID is read without a DBNull check and parsed from its text form, so every row must hold an
    // integer ID.
    license.ID = int.Parse(reader[_ID].ToString());
    // Integer columns are converted through ToString and int.Parse rather than read as typed
    // values, so the stored value must have a text form that int.Parse accepts.
    if(reader[_EmpID]!=DBNull.Value)
        license.EmpID = int.Parse(reader[_EmpID].ToString());
    if(reader[_LicenseType]!=DBNull.Value)
        license.LicenseType = int.Parse(reader[_LicenseType].ToString());
    if(reader[_EquipmentTypeID]!=DBNull.Value)
        license.EquipmentTypeID = int.Parse(reader[_EquipmentTypeID].ToString());
    if(reader[_LicenseDetails]!=DBNull.Value)
        license.LicenseDetails =reader[_LicenseDetails].ToString();
    // Dates are turned into text and parsed back with DateTime.Parse, both under the current
    // culture, so the conversion depends on that culture being the same for both steps.
    if(reader[_AcquiredDate]!=DBNull.Value)
        license.AcquiredDate = DateTime.Parse(reader[_AcquiredDate].ToString());
    if(reader[_RenewalDate]!=DBNull.Value)
        license.RenewalDate = DateTime.Parse(reader[_RenewalDate].ToString());
    if(reader[_AuthorisedBy]!=DBNull.Value)
        license.AuthorisedBy = int.Parse(reader[_AuthorisedBy].ToString());
    if(reader[_DocID]!=DBNull.Value)
        license.DocID = int.Parse(reader[_DocID].ToString());

            return license;
        }

       


        /// <summary>
        /// Returns the entity it is given, unchanged; both SelectById and LoadObjects route their
        /// results through it.
        /// </summary>
        private static NorlaVio.BusinessEntities.Licenses LoadObject(NorlaVio.BusinessEntities.Licenses license)
        {
            return license;
        }
        
        /// <summary>
        /// Returns a new list with the same entities in the same order, each passed through
        /// LoadObject; an empty input gives an empty list.
        /// </summary>
        private static List<NorlaVio.BusinessEntities.Licenses> LoadObjects(List<NorlaVio.BusinessEntities.Licenses> licenses)
        {
            List<NorlaVio.BusinessEntities.Licenses> objectObjects = new List<NorlaVio.BusinessEntities.Licenses>();

            foreach (NorlaVio.BusinessEntities.Licenses so in licenses)
            {
                objectObjects.Add(LoadObject(so));
            }

            return objectObjects;
        }
    }
}
