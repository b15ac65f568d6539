/*
 * Stores and loads EquipmentPhoto records in the EquipmentPhoto table, each pairing an equipment
 * ID with binary photo data. Static methods open a fresh connection per call, compose SQL from the
 * static table and column names and bind values through the inherited AddParameter helper. On
 * writes the Photo property is turned into bytes by imageToByteArray and sent as DbType.Binary; on
 * reads ToObject hands the stored bytes to byteArrayToImage. Read results pass through LoadObject
 * or LoadObjects, and the write methods return whether any row was affected.
 */
using System;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class EquipmentPhotos : DataAccessObject
    {
        /// <summary>
        /// These names are used as they stand in the SQL text and in ToObject's reader lookups, so
        /// they have to match the table's actual names.
        /// </summary>
        static string _tableName = "EquipmentPhoto";
        static string _ID = "ID";
        static string _EquipmentID = "EquipmentID";
        static string _Photo = "Photo";

        // SelectAll
        public static System.Collections.Generic.List<EquipmentPhoto> SelectAll()
        {
            // Every row is loaded and each photo column is converted as it is read, so the cost
            // grows with both the row count and the photo sizes.
            var EquipmentPhotos = new System.Collections.Generic.List<EquipmentPhoto>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentPhotos.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentPhotos);
        }

        // SelectById
        public static EquipmentPhoto SelectById(int id)
        {
            // This freshly constructed object is the one tested below when no row comes back.
            var EquipmentPhoto = new EquipmentPhoto();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row matched, the last one read would replace the earlier ones.
                while (reader.Read())
                    EquipmentPhoto = ToObject(reader);
            }
            // Only an ID above zero counts as found; otherwise the caller receives null.
            if (EquipmentPhoto.ID > 0) { return LoadObject(EquipmentPhoto); }
            return null;
        }

        // SelectBy - 1 field with 1 default '=' operator
        public static System.Collections.Generic.List<EquipmentPhoto> SelectBy(Constants.EquipmentPhotoFields fieldName, Object value)
        {
            var EquipmentPhotos = new System.Collections.Generic.List<EquipmentPhoto>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The enum member's name becomes the column name in the SQL, e.g. a member named
                // EquipmentID with value 7 gives WHERE EquipmentID = @value and returns every
                // photo row with that equipment ID.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentPhotos.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentPhotos);
        }

        // SelectBy - 1 field with custom operator `operatorType`
        public static System.Collections.Generic.List<EquipmentPhoto> SelectBy(Constants.EquipmentPhotoFields fieldName, string operatorType, Object value)
        {
            var EquipmentPhotos = new System.Collections.Generic.List<EquipmentPhoto>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The operator string is passed through the inherited CheckOperator before it is
                // placed between the column and the parameter.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentPhotos.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentPhotos);
        }

        // SelectBy - 1 filter field with default '=' operator with sort field
        public static System.Collections.Generic.List<EquipmentPhoto> SelectBy(Constants.EquipmentPhotoFields fieldName, Object value, Constants.EquipmentPhotoFields sortField)
        {
            var EquipmentPhotos = new System.Collections.Generic.List<EquipmentPhoto>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The sort column is also written in by name, and with no direction given the
                // order is ascending.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentPhotos.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentPhotos);
        }

        // SelectBy - 1 filter field with custom operator `operatorType` with sort field
        public static System.Collections.Generic.List<EquipmentPhoto> SelectBy(Constants.EquipmentPhotoFields fieldName, string operatorType, Object value, Constants.EquipmentPhotoFields sortField)
        {
            var EquipmentPhotos = new System.Collections.Generic.List<EquipmentPhoto>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both the checked operator and the sort column come from the caller, while the
                // compared value stays a bound parameter.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentPhotos.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentPhotos);
        }

        // Insert
        public static bool Insert(ref EquipmentPhoto Equipmentphoto)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // After the insert, SCOPE_IDENTITY supplies the identity generated in this scope,
                // which is assigned to the @ID output parameter.
                string query = "INSERT INTO " + _tableName + " (" + _EquipmentID + ", " + _Photo + ") VALUES (@EquipmentID, @Photo) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "EquipmentID", Equipmentphoto.EquipmentID);
                // The photo is converted before the command runs, and the bytes are bound with an
                // explicit Binary type instead of one inferred from the value.
                AddParameter(cmd, "Photo", imageToByteArray(Equipmentphoto.Photo), DbType.Binary);
                // The ID output parameter is declared as Int32 with no input value, and a handle
                // to it is kept for reading after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                result = cmd.ExecuteNonQuery();
                // The identity is read only after ExecuteNonQuery, unboxed to int and written onto
                // the caller's object.
                Equipmentphoto.ID = (int)outputID.Value;
            }
            return (result > 0) ? true : false;
        }

        // Update
        public static bool Update(EquipmentPhoto Equipmentphoto)
        {
            var result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both EquipmentID and the full photo bytes are rewritten, so a caller changing
                // only one still has to leave the other set on the object.
                string query = "UPDATE " + _tableName + " SET " + _EquipmentID + "=@EquipmentID, " + _Photo + "=@Photo WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", Equipmentphoto.ID);
                AddParameter(cmd, "EquipmentID", Equipmentphoto.EquipmentID);
                AddParameter(cmd, "Photo", imageToByteArray(Equipmentphoto.Photo), DbType.Binary);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // An ID that matches no row affects nothing, so the method returns false.
            return (result > 0) ? true : false;
        }

        // Delete
        public static bool Delete(EquipmentPhoto Equipmentphoto)
        {
            var result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                // Only the ID is bound; EquipmentID and Photo on the object are not used.
                AddParameter(cmd, "ID", Equipmentphoto.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return (result > 0) ? true : false;
        }

        // Helper methods
        private static EquipmentPhoto ToObject(IDataReader reader)
        {
            var EquipmentPhoto = new EquipmentPhoto();
            // ID is parsed from its text form with no DBNull check, so each row needs an ID that
            // converts to Int32.
            EquipmentPhoto.ID = Int32.Parse(reader[_ID].ToString());
            if (reader[_EquipmentID] != DBNull.Value) { EquipmentPhoto.EquipmentID = Int32.Parse(reader[_EquipmentID].ToString()); }
            // The column value is cast directly to byte[] before conversion, so Photo has to come
            // back as binary data; a null column leaves Photo as constructed.
            if (reader[_Photo] != DBNull.Value) { EquipmentPhoto.Photo = byteArrayToImage((byte[])(reader[_Photo])); }
            return EquipmentPhoto;
        }
        /// <summary>
        /// Hands back the same object; it is the single point that every read result passes
        /// through.
        /// </summary>
        private static EquipmentPhoto LoadObject(EquipmentPhoto Equipmentphoto)
        {
            return Equipmentphoto;
        }
        /// <summary>
        /// Copies the references into a new list in the same order; an empty list in gives an empty
        /// list out.
        /// </summary>
        private static System.Collections.Generic.List<EquipmentPhoto> LoadObjects(System.Collections.Generic.List<EquipmentPhoto> Equipmentphotos)
        {
            var EquipmentPhotos = new System.Collections.Generic.List<EquipmentPhoto>();
            foreach (EquipmentPhoto EquipmentPhoto in Equipmentphotos)
            {
                EquipmentPhotos.Add(LoadObject(EquipmentPhoto));
            }
            return EquipmentPhotos;
        }
    }
}
