using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Represents the NorlaVio.DataAccessLayer.Blastings class.
    /// </summary>
    public class Blastings : DataAccessObject
    {

        #region "Fields"
        private static string _tableName = "Blasting";
        private static string _ID = "ID";
        private static string _BlastDate = "BlastDate";
        private static string _DocketNumber = "DocketNumber";
        private static string _PatternID = "PatternID";
        private static string _ShotFirer = "ShotFirer";
        private static string _Burden = "Burden";
        private static string _Spacing = "Spacing";
        private static string _HolesLoaded = "HolesLoaded";
        private static string _AverageDepth = "AverageDepth";
        private static string _Comments = "Comments";

        #endregion

        #region "CRUD Methods"

        /// <summary>
        /// Retrieves all rows.
        /// </summary>
        /// <returns>A list of Blasting objects.</returns>
        public static List<Blasting> SelectAll()
        {
            List<Blasting> blastings = new List<Blasting>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastings.Add(ToObject(reader)); }
            }
            return LoadObjects(blastings);
        }

        /// <summary>
        /// Retrieves a row from the database table by its primary key.
        /// </summary>
        /// <param name="id">The primary key.</param>
        /// <returns>A Blasting object.</returns>
        public static Blasting SelectById(int id)
        {
            Blasting blasting = new Blasting();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // Each row read replaces the previous object.
                while (reader.Read()) { blasting = ToObject(reader); }
            }
            // An ID of zero means no row was read, and null is returned; when more than one row
            // matches, the last one read wins.
            if (blasting.ID > 0) { return LoadObject(blasting); }
            return null;
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Enumerated list of field names.</param>
        /// <param name="value">Value of the field.</param>
        /// <returns>A list of Blasting objects.</returns>
        public static List<Blasting> SelectBy(Constants.BlastingFields fieldName, Object value)
        {
            List<Blasting> blastings = new List<Blasting>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Enum member names must match the Blasting column names exactly, because ToString
                // supplies the column name in the SQL text.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastings.Add(ToObject(reader)); }
            }
            return LoadObjects(blastings);
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Enumerated list of field names.</param>
        /// <param name="operatorType">SQL operator.</param>
        /// <param name="value">Value of the field.</param>
        /// <returns>A list of Blasting objects.</returns>
        public static List<Blasting> SelectBy(Constants.BlastingFields fieldName, string operatorType, Object value)
        {
            List<Blasting> blastings = new List<Blasting>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator string goes into the SQL verbatim, so only SQL comparison operators
                // should be passed.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastings.Add(ToObject(reader)); }
            }
            return LoadObjects(blastings);
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Column name used in WHERE clause.</param>
        /// <param name="value">Value of the where field.</param>
        /// <param name="sortField">The column name by which to order data.</param>
        /// <returns>A list of Blasting objects.</returns>
        public static List<Blasting> SelectBy(Constants.BlastingFields fieldName, Object value, Constants.BlastingFields sortField)
        {
            List<Blasting> blastings = new List<Blasting>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Sorting is done by the database on the column named by the sort enum member.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastings.Add(ToObject(reader)); }
            }
            return LoadObjects(blastings);
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Column name used in WHERE clause.</param>
        /// <param name="operatorType">SQL operator.</param>
        /// <param name="value">Value of the where field.</param>
        /// <param name="sortField">The column name by which to order data.</param>
        /// <returns>A list of Blasting objects.</returns>
        public static List<Blasting> SelectBy(Constants.BlastingFields fieldName, string operatorType, Object value, Constants.BlastingFields sortField)
        {
            List<Blasting> blastings = new List<Blasting>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator and the sort column are both written straight into the SQL text;
                // the value is still bound as a parameter.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastings.Add(ToObject(reader)); }
            }
            return LoadObjects(blastings);
        }
        
        /// <summary>
        /// Inserts a new row into the database table.
        /// </summary>
        /// <param name="blasting">The Blasting object.</param>
        /// <returns>True if row was inserted; otherwise, false.</returns>
        public static bool Insert(ref Blasting blasting)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is left out of the column list because the database generates it;
                // SCOPE_IDENTITY returns that key through the output parameter within the same
                // batch.
                string sqlCommand = "INSERT INTO " + _tableName +
                                    " (" + _BlastDate + ", " +
                                           _DocketNumber + ", " +
                                           _PatternID + ", " +
                                           _ShotFirer + ", " +
                                           _Burden + ", " +
                                           _Spacing + ", " +
                                           _HolesLoaded + ", " +
                                           _AverageDepth + ", " +
                                           _Comments + ") VALUES (@BlastDate, @DocketNumber, @PatternID, @ShotFirer, @Burden, @Spacing, @HolesLoaded, @AverageDepth, @Comments) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "BlastDate", blasting.BlastDate);
                AddParameter(command, "DocketNumber", blasting.DocketNumber);
                AddParameter(command, "PatternID", blasting.PatternID);
                AddParameter(command, "ShotFirer", blasting.ShotFirer);
                AddParameter(command, "Burden", blasting.Burden);
                AddParameter(command, "Spacing", blasting.Spacing);
                AddParameter(command, "HolesLoaded", blasting.HolesLoaded);
                AddParameter(command, "AverageDepth", blasting.AverageDepth);
                AddParameter(command, "Comments", blasting.Comments);
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The output parameter is fetched before execution so the identity can be read
                // back after the INSERT and SET batch completes.
                IDataParameter idOutput = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                result = command.ExecuteNonQuery();
                // The new key is copied into the caller's object through the ref parameter. If
                // SCOPE_IDENTITY yields NULL, the cast from DBNull throws.
                blasting.ID = (Int32)idOutput.Value;
            }
            return result > 0;
        }

        /// <summary>
        /// Updates an existing record.
        /// </summary>
        /// <param name="blasting">The Blasting object.</param>
        /// <returns>True if row was updated; otherwise, false.</returns>
        public static bool Update(Blasting blasting)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column is overwritten, so fields the caller left unset are written as
                // whatever the object holds, not preserved from the stored row.
                string sqlCommand = "UPDATE " + _tableName + " SET " + _BlastDate + "=@BlastDate, " +
                                                                     _DocketNumber + "=@DocketNumber, " +
                                                                     _PatternID + "=@PatternID, " +
                                                                     _ShotFirer + "=@ShotFirer, " +
                                                                     _Burden + "=@Burden, " +
                                                                     _Spacing + "=@Spacing, " +
                                                                     _HolesLoaded + "=@HolesLoaded, " +
                                                                     _AverageDepth + "=@AverageDepth, " +
                                                                     _Comments + "=@Comments WHERE " +
                                                                     _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "ID", blasting.ID);
                AddParameter(command, "BlastDate", blasting.BlastDate);
                AddParameter(command, "DocketNumber", blasting.DocketNumber);
                AddParameter(command, "PatternID", blasting.PatternID);
                AddParameter(command, "ShotFirer", blasting.ShotFirer);
                AddParameter(command, "Burden", blasting.Burden);
                AddParameter(command, "Spacing", blasting.Spacing);
                AddParameter(command, "HolesLoaded", blasting.HolesLoaded);
                AddParameter(command, "AverageDepth", blasting.AverageDepth);
                AddParameter(command, "Comments", blasting.Comments);
    
                connection.Open();
                // Zero rows affected, meaning no Blasting with that ID exists, gives false.
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Deletes an existing record.
        /// </summary>
        /// <param name="blasting">The Blasting object.</param>
        /// <returns>True if row was deleted; otherwise, false.</returns>
        public static bool Delete(Blasting blasting)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "ID", blasting.ID);
                
                connection.Open();
                // Deletes by key only. A missing row is reported as false, not as an exception.
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }
        #endregion

        #region "Helper Methods"
           
        /// <summary>
        /// Returns a Blasting object filled with the data taken from the input Blasting.
        /// </summary>
        /// <param name="IDataReader">Data reader.</param>
        /// <returns>A populated Blasting object.</returns>
        private static Blasting ToObject(IDataReader reader)
        {
            Blasting blasting = new Blasting();

            // The key is always parsed without a NULL check, so every row must have an ID.
            blasting.ID = Int32.Parse(reader[_ID].ToString());
            // The date is parsed from its string form, so the result depends on the current
            // culture being able to read the format the provider produces.
            if (reader[_BlastDate] != System.DBNull.Value) { blasting.BlastDate = DateTime.Parse(reader[_BlastDate].ToString()); }
            if (reader[_DocketNumber] != System.DBNull.Value) { blasting.DocketNumber = reader[_DocketNumber].ToString(); }
            if (reader[_PatternID] != System.DBNull.Value) { blasting.PatternID = Int32.Parse(reader[_PatternID].ToString()); }
            if (reader[_ShotFirer] != System.DBNull.Value) { blasting.ShotFirer = Int32.Parse(reader[_ShotFirer].ToString()); }
            // Burden, spacing and depth are read as decimals through string parsing, which uses
            // the current culture's decimal separator.
            if (reader[_Burden] != System.DBNull.Value) { blasting.Burden = Decimal.Parse(reader[_Burden].ToString()); }
            if (reader[_Spacing] != System.DBNull.Value) { blasting.Spacing = Decimal.Parse(reader[_Spacing].ToString()); }
            if (reader[_HolesLoaded] != System.DBNull.Value) { blasting.HolesLoaded = Int32.Parse(reader[_HolesLoaded].ToString()); }
            if (reader[_AverageDepth] != System.DBNull.Value) { blasting.AverageDepth = Decimal.Parse(reader[_AverageDepth].ToString()); }
            if (reader[_Comments] != System.DBNull.Value) { blasting.Comments = reader[_Comments].ToString(); }

            return blasting;
        }

        /// <summary>
        /// A helper method to perform any manipulation on the business entity Blasting object after it has been instantiated.
        /// </summary>
        /// <param name="Blasting">The Blasting object.</param>
        /// <returns>A new Blasting object.</returns>
        private static Blasting LoadObject(Blasting blasting)
        {
            // The object is returned unchanged; this is where any post-load adjustment of a single
            // Blasting would go.
            return blasting;
        }

        /// <summary>
        /// A helper method to perform any manipulation on the business entity Blasting collection after it has been instantiated.
        /// </summary>
        /// <param name="Blasting">The Blasting list.</param>
        /// <returns>A new Blasting list.</returns>
        private static List<Blasting> LoadObjects(List<Blasting> blastings)
        {
            // Returns a fresh list built through LoadObject so that per-object adjustments apply
            // to every row.
            List<Blasting> _blastings = new List<Blasting>();
            foreach (Blasting blasting in blastings) { _blastings.Add(LoadObject(blasting)); }
            return _blastings;
        }
        #endregion
    }
}
