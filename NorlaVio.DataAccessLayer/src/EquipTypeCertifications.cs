/*
 * Maps rows of the EquipmentTypeCertifications table to EquipTypeCertification objects and writes
 * them back, using static methods that each get their own connection from DataConnection, build
 * one SQL command and dispose the connection when the using block ends. Every read method turns
 * reader rows into objects through ToObject, which reads columns by name. It then passes the
 * result through LoadObject or LoadObjects before returning it. The SelectBy overloads turn an
 * enum member into a column name and bind the compared value as a parameter. Insert, Update and
 * Delete each touch one row keyed by ID and report success as a count of affected rows above zero.
 */
namespace NorlaVio.DataAccessLayer
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.SqlTypes;
    using NorlaVio.BusinessEntities;

    public class EquipTypeCertifications : DataAccessObject
    {

        /// <summary>
        /// These table and column names are joined into every SQL string below, and ToObject reads
        /// the reader by the same names. A column rename must therefore be made here and also in
        /// the field enums that SelectBy turns into column names.
        /// </summary>
        private static string _tableName = "EquipmentTypeCertifications";
        private static string _ID = "ID";
        private static string _EquipTypeID = "EquipTypeID";
        private static string _CertificationID = "CertificationID";

        /// <summary>
        /// Reads every row with no filter and no ORDER BY, so the row order is whatever the
        /// database returns. An empty table yields an empty list, not null, because LoadObjects
        /// always builds a new list.
        /// </summary>
        public static List<EquipTypeCertification> SelectAll()
        {
            List<EquipTypeCertification> equiptypecerts = new List<EquipTypeCertification>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);

                // Execute command.
                idbConnection.Open();
                // The reader is read to the end inside the using block, before the connection is
                // disposed. Moving the loop outside the block would read from a closed connection.
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add EquipTypeCertification to list.
                    equiptypecerts.Add(ToObject(dataReader));
                }
            }
            // Each row has already been mapped by ToObject; LoadObjects passes each one through
            // LoadObject into a new list in the same order.
            return LoadObjects(equiptypecerts);
        }

        public static EquipTypeCertification SelectById(int id)
        {
            // Starting from a new instance gives the found test below an object to inspect when
            // the query returns no row.
            EquipTypeCertification equiptypecert = new EquipTypeCertification();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "ID", id);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                // If more than one row came back, each one overwrites the previous object, and the
                // last row read is the one returned.
                while (dataReader.Read())
                {
                    // Load EquipTypeCertification.
                    equiptypecert = ToObject(dataReader);
                }
            }

            // If not found, return null.
            if (equiptypecert.ID > 0)
            {
                // Only an ID above zero counts as found, so a stored row whose ID is zero or
                // negative is reported as null, the same as no row at all.
                return LoadObject(equiptypecert);
            }
            else
            {
                return null;
            }
        }

        public static List<EquipTypeCertification> SelectBy(Constants.EquipTypeCertificationFields fieldName, object value)
        {
            List<EquipTypeCertification> equiptypecerts = new List<EquipTypeCertification>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add EquipTypeCertification to list.
                    equiptypecerts.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(equiptypecerts);
        }

        public static List<EquipTypeCertification> SelectBy(Constants.EquipTypeCertificationFields fieldName, string operatorType, object value)
        {
            List<EquipTypeCertification> equiptypecerts = new List<EquipTypeCertification>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // The text returned by CheckOperator for operatorType sits between the column and
                // the parameter, so it decides the comparison the query uses.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add EquipTypeCertification to list.
                    equiptypecerts.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(equiptypecerts);
        }

        public static List<EquipTypeCertification> SelectBy(Constants.EquipTypeCertificationFields fieldName, object value, Constants.EquipTypeCertificationFields sortField)
        {
            List<EquipTypeCertification> equiptypecerts = new List<EquipTypeCertification>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // ORDER BY with no direction sorts ascending; sortField is also turned into a
                // column name by its enum member name.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add EquipTypeCertification to list.
                    equiptypecerts.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(equiptypecerts);
        }

        /// <summary>
        /// Combines the two overloads above: filter column, comparison from CheckOperator, bound
        /// value, then an ascending sort on sortField.
        /// </summary>
        public static List<EquipTypeCertification> SelectBy(Constants.EquipTypeCertificationFields fieldName, string operatorType, object value, Constants.EquipTypeCertificationFields sortField)
        {
            List<EquipTypeCertification> equiptypecerts = new List<EquipTypeCertification>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add EquipTypeCertification to list.
                    equiptypecerts.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(equiptypecerts);
        }

        public static bool Insert(ref EquipTypeCertification equiptypecert)
        {
            int records = 0;
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // The INSERT and the identity read run as one batch on one connection, so
                // SCOPE_IDENTITY returns the ID generated by this INSERT rather than one from
                // another session or from a trigger.
                string cmdText = "INSERT INTO " + _tableName
                    + " (" + _EquipTypeID + ", " + _CertificationID
                    + ") VALUES (@EquipTypeID, @CertificationID) "
                    + "SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);

                // Whatever ID the object holds is not sent; the database assigns the new one.
                AddParameter(cmd, "EquipTypeID", equiptypecert.EquipTypeID);
                AddParameter(cmd, "CertificationID", equiptypecert.CertificationID);

                // ID parameter set as Output.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter is kept so its value can be read once the command has run; output
                // values are only filled in after execution.
                IDataParameter idParameter = (IDataParameter)cmd.Parameters["ID"];

                // Execute command.
                idbConnection.Open();
                // ExecuteNonQuery counts the rows written by the INSERT, and the SET statement
                // adds nothing to that count, so a successful insert returns 1.
                records = cmd.ExecuteNonQuery();

                // Get back the Id.
                equiptypecert.ID = (int)idParameter.Value;
            }

            // True when the row was written; by then the new ID has already been copied onto the
            // caller's object.
            return records > 0;
        }

        public static bool Update(EquipTypeCertification equiptypecert)
        {
            int records = 0;
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // Both data columns are overwritten from the object for the row whose ID matches.
                // Fields the caller never set are written too and replace the stored values.
                string cmdText = "UPDATE " + _tableName + " SET "
                    + _EquipTypeID + "=@EquipTypeID, "
                    + _CertificationID + "=@CertificationID"
                    + " WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);

                AddParameter(cmd, "ID", equiptypecert.ID);
                AddParameter(cmd, "EquipTypeID", equiptypecert.EquipTypeID);
                AddParameter(cmd, "CertificationID", equiptypecert.CertificationID);

                // Execute command.
                idbConnection.Open();
                records = cmd.ExecuteNonQuery();
            }

            // False when no row has that ID, because zero rows are affected; no exception is
            // raised for a missing row.
            return records > 0;
        }

        public static bool Delete(EquipTypeCertification equiptypecert)
        {
            int records = 0;
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // Only the object's ID selects the row; its other fields are ignored.
                string cmdText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "ID", equiptypecert.ID);

                // Execute command.
                idbConnection.Open();
                records = cmd.ExecuteNonQuery();
            }

            return records > 0;
        }

        private static EquipTypeCertification ToObject(IDataReader reader)
        {
            EquipTypeCertification equiptypecert = new EquipTypeCertification();
            // Columns are read by name, so the column order of SELECT * does not matter. Every
            // value is parsed from its ToString text. A NULL ID gives an empty string, which
            // int.Parse rejects with an exception, so every row must have an ID. A NULL
            // EquipTypeID or CertificationID leaves that property as the new object set it.
            equiptypecert.ID = int.Parse(reader[_ID].ToString());
            if (reader[_EquipTypeID] != DBNull.Value) equiptypecert.EquipTypeID = int.Parse(reader[_EquipTypeID].ToString());
            if (reader[_CertificationID] != DBNull.Value) equiptypecert.CertificationID = int.Parse(reader[_CertificationID].ToString());
            return equiptypecert;
        }

        /// <summary>
        /// Performs business functions to load method
        /// </summary>
        /// <param name="equiptypecert">EquipTypeCertification object to load</param>
        private static EquipTypeCertification LoadObject(EquipTypeCertification equiptypecert)
        {
            // Returns the same instance unchanged. SelectById and every list method pass through
            // here, so per-object loading added here reaches all read paths.
            return equiptypecert;
        }

        /// <summary>
        /// Performs business functions to load method
        /// </summary>
        /// <param name="equiptypecerts">EquipTypeCertifications object to load</param>
        private static List<EquipTypeCertification> LoadObjects(List<EquipTypeCertification> equiptypecerts)
        {
            // A new list is built rather than changing the input, keeping the input order; because
            // LoadObject returns its argument, it holds the same instances that ToObject created.
            List<EquipTypeCertification> equiptypecertsLoaded = new List<EquipTypeCertification>();
            foreach (EquipTypeCertification equiptypecert in equiptypecerts)
            {
                equiptypecertsLoaded.Add(LoadObject(equiptypecert));
            }
            return equiptypecertsLoaded;
        }
    }
}
