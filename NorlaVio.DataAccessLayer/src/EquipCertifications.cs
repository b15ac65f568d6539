/*
 * Stores and reads EquipCertification rows, mapping seven columns to object properties through
 * static CRUD methods. Each method opens its own connection from DataConnection in a using block,
 * builds SQL from the static column names, and binds values through the inherited AddParameter.
 * Rows are turned into objects by ToObject, which parses each column's text form and skips NULL
 * columns other than ID. The objects then pass through LoadObject or LoadObjects. Insert reads
 * back the generated identity into the object passed in, and every write reports success when at
 * least one row was affected.
 */
using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Holds only static column-name strings, so its methods carry no state between calls.
    /// </summary>
    public class EquipCertifications : DataAccessObject
    {

        // Table name
        static string _tableName = "EquipCertification";

        // Field names
        static string _ID = "ID";
        /// <summary>
        /// These names appear in the INSERT and UPDATE text and as reader keys in ToObject.
        /// SelectBy columns come from EquipCertificationFields names instead, so the two must
        /// agree.
        /// </summary>
        static string _EquipID = "EquipID";
        static string _CertificationType = "CertificationType";
        static string _Certified = "Certified";
        static string _CertificationApproval = "CertificationApproval";
        static string _ExpiryDate = "ExpiryDate";
        static string _DocID = "DocID";

        #region select methods

        // Returns a list of EquipCertification objects with values
        public static List<EquipCertification> SelectAll()
        {
            List<EquipCertification> equipcertifications = new List<EquipCertification>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Unfiltered and unordered, so every certification row is returned in database
                // order.
                string commandstring = "SELECT * FROM " + _tableName;
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);
                connection.Open();

                // Each row is converted while the connection is open. An empty table returns an
                // empty list.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { equipcertifications.Add(ToObject(reader)); }
            }

            return LoadObjects( equipcertifications );
        }

        // returns EquipCertification object with specific id
        public static EquipCertification SelectById(int id)
        {
            EquipCertification equipcertification = new EquipCertification();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                string commandstring = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, EquipCertificationFields.ID.ToString(), id);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                // Each matching row replaces the previous one, so the last one read is kept. With
                // no rows, the object created above stays.
                while (reader.Read()) { equipcertification = ToObject(reader); }
            }

            // Null is returned when the ID is not positive, which is how a missing row shows up if
            // a new EquipCertification starts with a non-positive ID.
            return ( equipcertification.ID > 0 ) ? LoadObject(equipcertification) : null;
        }

        // Returns a list of EquipCertification objects matching a WHERE SQL clause
        public static List<EquipCertification> SelectBy(EquipCertificationFields fieldName, Object value)
        {
            List<EquipCertification> equipcertifications = new List<EquipCertification>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Equality filter on one enum-named column. For example, fieldName EquipID with
                // value 5 selects every certification row whose EquipID is 5.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { equipcertifications.Add(ToObject(reader)); }
             }

             return LoadObjects( equipcertifications );
        }

        // Returns a list of EquipCertification objects matching a WHERE SQL clause
        public static List<EquipCertification> SelectBy(EquipCertificationFields fieldName, string operatorType, Object value)
        {
            List<EquipCertification> equipcertifications = new List<EquipCertification>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The operator from CheckOperator sits between column and parameter. With
                // ExpiryDate and "<" this becomes "ExpiryDate < @value".
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { equipcertifications.Add(ToObject(reader)); }
             }

             return LoadObjects( equipcertifications );
        }

        // Returns a list of EquipCertification objects matching a WHERE and ORDER BY SQL clause
        public static List<EquipCertification> SelectBy(EquipCertificationFields fieldName, Object value, EquipCertificationFields sortField)
        {
            List<EquipCertification> equipcertifications = new List<EquipCertification>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // An equality filter plus an ascending sort on sortField, for example every row
                // for one EquipID ordered by ExpiryDate.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { equipcertifications.Add(ToObject(reader)); }
            }

            return LoadObjects( equipcertifications );
        }

        // Returns a list of EquipCertification objects matching a WHERE and Sort Clause, sorted
        public static List<EquipCertification> SelectBy(EquipCertificationFields fieldName, string operatorType, Object value, EquipCertificationFields sortField)
        {
            List<EquipCertification> equipcertifications = new List<EquipCertification>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Filter operator and sort column combined. Both column names come from enum
                // members and the operator comes from CheckOperator, while the value stays a
                // parameter.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { equipcertifications.Add(ToObject(reader)); }
            }

           return LoadObjects( equipcertifications );
        }

     #endregion

        #region insert update delete methods

        // CRUD operation
        // Inserts a EquipCertification object
        public static bool Insert(ref EquipCertification equipcertification)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The six data columns are inserted, and SET captures SCOPE_IDENTITY() in the same
                // batch so the new key belongs to this insert. ID is not in the column list.
                string commandstring = "INSERT INTO " + _tableName + " (" + _EquipID + ", " + _CertificationType + ", " + _Certified + ", " + _CertificationApproval + ", " + _ExpiryDate + ", " + _DocID + ") VALUES (@EquipID, @CertificationType, @Certified, @CertificationApproval, @ExpiryDate, @DocID) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                // One parameter for each placeholder in the VALUES list. They are bound by name,
                // so each name must match its placeholder.
                AddParameter(command, EquipCertificationFields.EquipID.ToString(), equipcertification.EquipID);
                AddParameter(command, EquipCertificationFields.CertificationType.ToString(), equipcertification.CertificationType);
                AddParameter(command, EquipCertificationFields.Certified.ToString(), equipcertification.Certified);
                AddParameter(command, EquipCertificationFields.CertificationApproval.ToString(), equipcertification.CertificationApproval);
                AddParameter(command, EquipCertificationFields.ExpiryDate.ToString(), equipcertification.ExpiryDate);
                AddParameter(command, EquipCertificationFields.DocID.ToString(), equipcertification.DocID);
                // An output parameter with no input value, filled by the SET after the insert.
                AddParameter(command, EquipCertificationFields.ID.ToString(), null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputID = (IDataParameter)command.Parameters[EquipCertificationFields.ID.ToString()];
                connection.Open();
                
                rowaffected = command.ExecuteNonQuery();
                // The cast unboxes the identity into the caller's object once the batch has run,
                // so the object can go on to Update or Delete.
                equipcertification.ID = (int)outputID.Value;
            }

            return (rowaffected > 0);
        }

        // CRUD operation
        // Updates a EquipCertification object
        public static bool Update(EquipCertification equipcertification)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Every data column is overwritten from the object, so properties that were never
                // set are written over the stored values. The row is chosen by ID alone.
                string commandstring = "UPDATE " + _tableName + " SET " + _EquipID + "=@EquipID, " + _CertificationType + "=@CertificationType, " + _Certified + "=@Certified, " + _CertificationApproval + "=@CertificationApproval, " + _DocID + "=@DocID, " + _ExpiryDate + "=@ExpiryDate WHERE " + _ID + "=@ID";

                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                // Bound by name, so the order these parameters are added in need not match their
                // order in the SQL.
                AddParameter(command, EquipCertificationFields.ID.ToString(), equipcertification.ID);
                AddParameter(command, EquipCertificationFields.EquipID.ToString(), equipcertification.EquipID);
                AddParameter(command, EquipCertificationFields.CertificationType.ToString(), equipcertification.CertificationType);
                AddParameter(command, EquipCertificationFields.Certified.ToString(), equipcertification.Certified);
                AddParameter(command, EquipCertificationFields.CertificationApproval.ToString(), equipcertification.CertificationApproval);
                AddParameter(command, EquipCertificationFields.DocID.ToString(), equipcertification.DocID);
                AddParameter(command, EquipCertificationFields.ExpiryDate.ToString(), equipcertification.ExpiryDate);

                connection.Open();
                rowaffected = command.ExecuteNonQuery();
            }

            // True only when a row with this ID existed; an unknown ID affects nothing and gives
            // false.
            return (rowaffected > 0);
        }

        // Deletes a EquipCertification object
        public static bool Delete(EquipCertification equipcertification)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            { 
                string commandstring = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);   
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);
                    
                // Only the ID of the given object is used to choose the row to delete.
                AddParameter(command, EquipCertificationFields.ID.ToString(), equipcertification.ID);
                connection.Open();

                rowaffected = command.ExecuteNonQuery();
            }

            return (rowaffected > 0);                                                
        }
        #endregion

        #region business logic

        // Converts an IDataReader object into a EquipCertification object
        private static EquipCertification ToObject(IDataReader reader)
        {
            EquipCertification equipcertification = new EquipCertification();
            // ID is parsed without a NULL check. A NULL would produce an empty string and make
            // Int32.Parse throw FormatException.
            equipcertification.ID = Int32.Parse( reader[_ID].ToString() );
            // Each nullable column is parsed only when it is not DBNull. Otherwise the property
            // keeps the value set by the EquipCertification constructor.
            if ( reader[_EquipID] != DBNull.Value ) { equipcertification.EquipID = Int32.Parse( reader[_EquipID].ToString() ); }
            if ( reader[_CertificationType] != DBNull.Value ) { equipcertification.CertificationType = Int32.Parse( reader[_CertificationType].ToString() ); }
            // Parses the text form of the value. A Boolean from the reader prints as "True" or
            // "False" and parses back, but numeric text such as "1" would throw FormatException.
            if ( reader[_Certified] != DBNull.Value ) { equipcertification.Certified = Boolean.Parse( reader[_Certified].ToString() ); }
            if ( reader[_CertificationApproval] != DBNull.Value ) { equipcertification.CertificationApproval = reader[_CertificationApproval].ToString(); }
            // The value is turned into text and parsed back using the current culture.
            // DateTime.ToString() prints no fractional seconds, so only whole seconds survive the
            // round trip.
            if ( reader[_ExpiryDate] != DBNull.Value ) { equipcertification.ExpiryDate = DateTime.Parse( reader[_ExpiryDate].ToString() ); }
            if ( reader[_DocID] != DBNull.Value ) { equipcertification.DocID = Int32.Parse( reader[_DocID].ToString() ); }

            return equipcertification;
        }

        // Load the one to one objects and returns a loaded EquipCertification object
        private static EquipCertification LoadObject(EquipCertification equipcertification)
        {
            // Returns the instance as is, so callers receive the objects built by ToObject.
            return equipcertification;
        }

        // Calls 'Load' on each object
        private static List<EquipCertification> LoadObjects(List<EquipCertification> equipcertifications)
        {
            // Copies the references into a new list in reader order; an empty list in gives an
            // empty list out.
            List<EquipCertification> objequipcertifications = new List<EquipCertification>();
            foreach (EquipCertification equipcertification in equipcertifications)
            {
                objequipcertifications.Add(LoadObject(equipcertification));
            }

            return objequipcertifications;
        }
        #endregion

    }
}
