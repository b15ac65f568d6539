/*
 * Stores job photos in the JobPhotos table, pairing each photo with a JobID and keeping the image
 * as binary data. Every public method opens its own connection, builds SQL from the static column
 * names, binds values as parameters and executes it. Conversion between the entity's Photo and a
 * byte array is handed to DataAccessObject's imageToByteArray and byteArrayToImage. Reads go
 * through ToObject and then LoadObject or LoadObjects; writes return whether any row was affected,
 * and Insert writes the new identity back to the entity.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class JobPhotos : DataAccessObject
    {
        #region Variables

        /// <summary>
        /// These names are used both to build SQL and to index reader columns in ToObject.
        /// </summary>
        static string _tableName = "JobPhotos";
        static string _ID = "ID";
        static string _JobID = "JobID";
        static string _Photo = "Photo";
        #endregion

        #region Methods

        /// <summary>
        /// Loads every photo row, each with its full binary image, with no filter or ordering. An
        /// empty table yields an empty list.
        /// </summary>
        public static List<JobPhoto> SelectAll()
        {
            List<JobPhoto> jobphotos = new List<JobPhoto>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(con, sql);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobphotos.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobphotos);
        }

        /// <summary>
        /// Later rows overwrite earlier ones in the loop. If none match, the new JobPhoto is kept,
        /// and the ID &gt; 0 check decides whether null is returned.
        /// </summary>
        public static JobPhoto SelectById(int id)
        {
            JobPhoto jobphoto = new JobPhoto();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "ID", id);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobphoto = ToObject(reader);
                }
            }

            if (jobphoto.ID > 0)
                return LoadObject(jobphoto);
            else
                return null;
        }

        public static List<JobPhoto> SelectBy(Constants.JobPhotoFields fieldName, object value)
        {
            List<JobPhoto> jobphotos = new List<JobPhoto>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobphotos.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobphotos);
        }

        public static List<JobPhoto> SelectBy(Constants.JobPhotoFields fieldName, string operatorType, object value)
        {
            List<JobPhoto> jobphotos = new List<JobPhoto>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobphotos.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobphotos);
        }

        /// <summary>
        /// Results are sorted ascending by sortField, the SQL default when no direction is given.
        /// </summary>
        public static List<JobPhoto> SelectBy(Constants.JobPhotoFields fieldName, object value, Constants.JobPhotoFields sortField)
        {
            List<JobPhoto> jobphotos = new List<JobPhoto>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobphotos.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobphotos);
        }

        /// <summary>
        /// Combines the operator and the sort. Each of the four SelectBy overloads builds its own
        /// SQL, so a change has to be repeated across them.
        /// </summary>
        public static List<JobPhoto> SelectBy(Constants.JobPhotoFields fieldName, string operatorType, object value, Constants.JobPhotoFields sortField)
        {
            List<JobPhoto> jobphotos = new List<JobPhoto>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobphotos.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobphotos);
        }

        public static bool Insert(ref JobPhoto jobphoto)
        {
            int records = 0;

            using (IDbConnection con = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() sets the output parameter @ID to the identity produced by this
                // INSERT, so the caller does not supply an ID.
                string sql = "INSERT INTO " + _tableName + " (" + _JobID + ", " + _Photo + ") VALUES (@JobID, @Photo) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "JobID", jobphoto.JobID);
                // The photo is converted to bytes and bound with DbType.Binary, so the provider
                // sends it as binary rather than inferring a type.
                AddParameter(cmd, "Photo", DataAccessObject.imageToByteArray(jobphoto.Photo), DbType.Binary);
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter parameter = (IDataParameter)cmd.Parameters["ID"];
                con.Open();

                records = cmd.ExecuteNonQuery();
                // Read only after ExecuteNonQuery, since the output value is filled once the batch
                // has run; the entity then carries its database key.
                jobphoto.ID = (int)parameter.Value;
            }

            return records > 0;
        }

        public static bool Update(JobPhoto jobphoto)
        {
            int records = 0;

            using (IDbConnection con = DataConnection.Connection())
            {
                // Replaces both JobID and the whole photo for the matching ID, so the image is
                // converted and written again even if only JobID changed.
                string sql = "UPDATE " + _tableName + " SET " + _JobID + "=@JobID, " + _Photo + "=@Photo WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "ID", jobphoto.ID);
                AddParameter(cmd, "JobID", jobphoto.JobID);
                AddParameter(cmd, "Photo", DataAccessObject.imageToByteArray(jobphoto.Photo), DbType.Binary);
                con.Open();

                records = cmd.ExecuteNonQuery();
            }

            return records > 0;
        }

        /// <summary>
        /// Only ID is used to find the row; false means no row matched.
        /// </summary>
        public static bool Delete(JobPhoto jobphoto)
        {
            int records = 0;
            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "DELETE FROM " + _tableName + " WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "ID", jobphoto.ID);
                con.Open();

                records = cmd.ExecuteNonQuery();
            }

            return records > 0;
        }

        /// <summary>
        /// ID is parsed with no DBNull check, while JobID and Photo are set only when not DBNull.
        /// The photo column is cast directly to a byte array, so it must hold binary data, and
        /// byteArrayToImage turns it back into the entity's Photo.
        /// </summary>
        private static JobPhoto ToObject(IDataReader reader)
        {
            JobPhoto jobphoto = new JobPhoto();

            jobphoto.ID = int.Parse(reader[_ID].ToString());

            if (reader[_JobID] != System.DBNull.Value)
                jobphoto.JobID = int.Parse(reader[_JobID].ToString());

            if (reader[_Photo] != System.DBNull.Value)
                jobphoto.Photo = DataAccessObject.byteArrayToImage((Byte[])reader[_Photo]);

            return jobphoto;
        }

        /// <summary>
        /// Returns the photo unchanged; LoadObjects calls it for each element.
        /// </summary>
        private static JobPhoto LoadObject(JobPhoto jobphoto)
        {
            return jobphoto;
        }

        /// <summary>
        /// Copies the loaded objects into a new list in the same order, passing each through
        /// LoadObject.
        /// </summary>
        private static List<JobPhoto> LoadObjects(List<JobPhoto> jobphotos)
        {
            List<JobPhoto> _jobphotos = new List<JobPhoto>();

            foreach (JobPhoto _jobphoto in jobphotos)
            {
                _jobphotos.Add(LoadObject(_jobphoto));
            }

            return _jobphotos;
        }

        #endregion
    }
}
