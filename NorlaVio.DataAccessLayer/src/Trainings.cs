/*
 * Maps rows of the Training table to Training objects and back, using the DataConnection factories
 * and the inherited AddParameter helper. Each public method opens its own connection inside a
 * using block, builds SQL text from the column-name fields and binds values as parameters. It then
 * either reads rows through ToObject or returns whether ExecuteNonQuery reported affected rows.
 * Rows that are found pass through LoadObjects or LoadObject before being returned. The filtered
 * selects put a TrainingFields member name, and where given an operator vetted by
 * ComparisonOperator, straight into the SQL text, while the compared value travels as a parameter.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    public class Trainings : DataAccessObject
    {
        #region Private Constants
        /// <summary>
        /// Table and column names used both in the SQL text and as reader lookups in ToObject, so
        /// renaming one changes the queries and the mapping together.
        /// </summary>
        private static string _tableName       = "Training";
        private static string _ID              = "ID";
        private static string _SOPID           = "SOPID";
        private static string _EmpID           = "EmpID";
        private static string _DateCommenced   = "DateCommenced";
        private static string _DateCompleted   = "DateCompleted";
        private static string _RenewalDate     = "RenewalDate";
        private static string _TrainingCode    = "TrainingCode";
        private static string _TrainingLevel   = "TrainingLevel";
        private static string _AssessmentIssued= "AssessmentIssued";
        private static string _Assessor        = "Assessor";
        private static string _Notes           = "Notes";
        private static string _DocID           = "DocID";
        private static string _Competent       = "Competent";
        private static string _Authorised      = "Authorised";
        private static string _AuthorisedBy    = "AuthorisedBy";

        #endregion
        #region Public Methods

        /// <summary>
        /// Returns every row of the table as a Training; an empty table gives an empty list. The
        /// reader is consumed fully while the connection is open, and the using block then disposes
        /// the connection.
        /// </summary>
        public static List<Training> SelectAll()
        {
            List<Training> trainings = new List<Training>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    trainings.Add(ToObject(reader));
                }
            }

            return LoadObjects(trainings);
        }

        /// <summary>
        /// Looks up one row by primary key, starting from a default-constructed placeholder that
        /// stands in when nothing is read.
        /// </summary>
        public static Training SelectById(int id)
        {
            Training training = new Training();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "ID", id);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                // Each row read replaces the previous one, so only the last row survives; with a
                // unique ID there is at most one.
                while (reader.Read())
                {
                    training = ToObject(reader);
                }
            }

            // No row read means the placeholder is tested here, and any ID of zero or less gives
            // callers null rather than an empty Training.
            if (training.ID > 0)
                return LoadObject(training);
            else
                return null;
        }

        public static List<Training> SelectBy(TrainingFields fieldName, object value)
        {
            List<Training> trainings = new List<Training>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    trainings.Add(ToObject(reader));
                }
            }
            return LoadObjects(trainings);
        }

        /// <summary>
        /// Same as the equality filter but with a caller-chosen operator, checked against a fixed
        /// list by ComparisonOperator before it reaches the SQL text. An unknown or null operator
        /// throws ArgumentException before the connection is opened.
        /// </summary>
        public static List<Training> SelectBy(TrainingFields fieldName, string operatorType, object value)
        {
            List<Training> trainings = new List<Training>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    trainings.Add(ToObject(reader));
                }
            }
            return LoadObjects(trainings);
        }

        /// <summary>
        /// Equality filter with ORDER BY on a second enum column, also spliced in by member name;
        /// no direction is given, so SQL sorts ascending.
        /// </summary>
        public static List<Training> SelectBy(TrainingFields fieldName, object value, TrainingFields sortField)
        {
            List<Training> trainings = new List<Training>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    trainings.Add(ToObject(reader));
                }
            }
            return LoadObjects(trainings);
        }

        /// <summary>
        /// Combines the vetted operator with ORDER BY sortField; the column, operator and sort text
        /// come from enum names or the operator list, and only value is a parameter.
        /// </summary>
        public static List<Training> SelectBy(TrainingFields fieldName, string operatorType, object value, TrainingFields sortField)
        {
            List<Training> trainings = new List<Training>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    trainings.Add(ToObject(reader));
                }
            }
            return LoadObjects(trainings);
        }

        public static bool Insert(ref Training training)
        {
            int count = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlInsert = "INSERT INTO " + _tableName + " (" + _SOPID + ", " + _EmpID + ", " + _DateCommenced + ", " + _DateCompleted + 
                    ", " + _RenewalDate + ", " + _TrainingCode + ", " + _TrainingLevel + ", " + _AssessmentIssued + ", " + _Assessor +
                    ", " + _Notes + ", " + _DocID + ", " + _Competent + ", " + _Authorised + ", " + _AuthorisedBy +
                    ") VALUES (@SOPID, @EmpID, @DateCommenced, @DateCompleted, @RenewalDate, @TrainingCode, @TrainingLevel, @AssessmentIssued, @Assessor, @Notes, @DocID, @Competent, @Authorised, @AuthorisedBy) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sqlInsert);

                AddParameter(cmd, "SOPID", training.SOPID);
                AddParameter(cmd, "EmpID", training.EmpID);
                AddParameter(cmd, "DateCommenced", training.DateCommenced);
                AddParameter(cmd, "DateCompleted", training.DateCompleted);
                AddParameter(cmd, "RenewalDate", training.RenewalDate);
                AddParameter(cmd, "TrainingCode", training.TrainingCode);
                AddParameter(cmd, "TrainingLevel", training.TrainingLevel);
                AddParameter(cmd, "AssessmentIssued", training.AssessmentIssued);
                AddParameter(cmd, "Assessor", training.Assessor);
                AddParameter(cmd, "Notes", training.Notes);
                AddParameter(cmd, "DocID", training.DocID);
                AddParameter(cmd, "Competent", training.Competent);
                AddParameter(cmd, "Authorised", training.Authorised);
                AddParameter(cmd, "AuthorisedBy", training.AuthorisedBy);

                //Return the ID via Scope Identity - When retrieving scope-identity, the type is decimal
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // Kept before execution so its Value can be read afterwards; the (int) cast
                // unboxes and throws InvalidCastException unless the provider returns a boxed
                // Int32, for instance if it returns DBNull.
                IDataParameter outputParam = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();

                count = cmd.ExecuteNonQuery();
                training.ID = (int)outputParam.Value;
            }
            return count > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID matches training.ID, and returns
        /// false when no row has that ID. All members are written, so any member left unset
        /// replaces the stored value with whatever the object holds.
        /// </summary>
        public static bool Update(Training training)
        {
            int count = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlUpdate = "UPDATE " + _tableName + " SET " + _SOPID + "=@SOPID, " + _EmpID + "=@EmpID, " + _DateCommenced + "=@DateCommenced, " + _DateCompleted + "=@DateCompleted, " +
                    _RenewalDate + "=@renewalDate, " + _TrainingCode + "=@TrainingCode, " + _TrainingLevel + "=@TrainingLevel, " + _AssessmentIssued + "=@AssessmentIssued, " + _Assessor + "=@Assessor, " +
                    _DocID + "=@DocID, " + _Notes + "=@Notes, " + _Competent + "=@Competent, " + _Authorised + "=@Authorised, " + _AuthorisedBy + "=@AuthorisedBy WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sqlUpdate);

                AddParameter(cmd, "ID", training.ID);
                AddParameter(cmd, "SOPID", training.SOPID);
                AddParameter(cmd, "EmpID", training.EmpID);
                AddParameter(cmd, "DateCommenced", training.DateCommenced);
                AddParameter(cmd, "DateCompleted", training.DateCompleted);
                AddParameter(cmd, "RenewalDate", training.RenewalDate);
                AddParameter(cmd, "TrainingCode", training.TrainingCode);
                AddParameter(cmd, "TrainingLevel", training.TrainingLevel);
                AddParameter(cmd, "AssessmentIssued", training.AssessmentIssued);
                AddParameter(cmd, "Assessor", training.Assessor);
                AddParameter(cmd, "DocID", training.DocID);
                AddParameter(cmd, "Notes", training.Notes);
                AddParameter(cmd, "Competent", training.Competent);
                AddParameter(cmd, "Authorised", training.Authorised);
                AddParameter(cmd, "AuthorisedBy", training.AuthorisedBy);

                conn.Open();
                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }

        /// <summary>
        /// Deletes by ID alone; other members of training are ignored, and false means no row had
        /// that ID.
        /// </summary>
        public static bool Delete(Training training)
        {
            int count = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlDelete = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sqlDelete);

                AddParameter(cmd, "ID", training.ID);

                conn.Open();

                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }

        #endregion
        #region Private Static Methods

        /// <summary>
        /// Builds a Training from the current reader row. Each value is turned to text and parsed
        /// back, and a NULL column (DBNull) leaves that member as the default constructor set it.
        /// </summary>
        private static Training ToObject(IDataReader reader)
        {
            Training t = new Training();

            // ID has no DBNull check: DBNull.ToString() gives an empty string, on which int.Parse
            // throws FormatException, so this column must hold a value.
            t.ID = int.Parse(reader[_ID].ToString());
            if (reader[_SOPID] != DBNull.Value)
                t.SOPID = int.Parse(reader[_SOPID].ToString());
            if (reader[_EmpID] != DBNull.Value)
                t.EmpID = int.Parse(reader[_EmpID].ToString());
            if (reader[_DateCommenced] != DBNull.Value)
                t.DateCommenced = DateTime.Parse(reader[_DateCommenced].ToString());
            if (reader[_DateCompleted] != DBNull.Value)
                t.DateCompleted = DateTime.Parse(reader[_DateCompleted].ToString());
            if (reader[_RenewalDate] != DBNull.Value)
                t.RenewalDate = DateTime.Parse(reader[_RenewalDate].ToString());
            if (reader[_TrainingCode] != DBNull.Value)
                t.TrainingCode = reader[_TrainingCode].ToString();
            if (reader[_TrainingLevel] != DBNull.Value)
                t.TrainingLevel = reader[_TrainingLevel].ToString();
            if (reader[_AssessmentIssued] != DBNull.Value)
                t.AssessmentIssued = DateTime.Parse(reader[_AssessmentIssued].ToString());
            if (reader[_Assessor] != DBNull.Value)
                t.Assessor = reader[_Assessor].ToString();
            if (reader[_Notes] != DBNull.Value)
                t.Notes = reader[_Notes].ToString();
            if (reader[_DocID] != DBNull.Value)
                t.DocID = int.Parse(reader[_DocID].ToString());
            if (reader[_Competent] != DBNull.Value)
                t.Competent = bool.Parse(reader[_Competent].ToString());
            if (reader[_Authorised] != DBNull.Value)
                t.Authorised = bool.Parse(reader[_Authorised].ToString());
            if (reader[_AuthorisedBy] != DBNull.Value)
                t.AuthorisedBy = reader[_AuthorisedBy].ToString();

            return t;
        }

        /// <summary>
        /// Turns a caller's operator text into one of a fixed set of SQL comparison operators, so
        /// only listed text reaches the query. Input is trimmed and compared ignoring case, and the
        /// list's own spelling is returned, so " not like " becomes NOT LIKE. Null, empty or any
        /// other text matches nothing and throws ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string[] operators = { "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" };
            string op = operatorType == null ? null : operatorType.Trim();
            foreach (string o in operators)
            {
                if (string.Equals(o, op, StringComparison.OrdinalIgnoreCase))
                    return o;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Returns the object unchanged; every found row passes through it on its way out.
        /// </summary>
        private static Training LoadObject(Training training)
        {
            return training;
        }

        /// <summary>
        /// Builds a new list by passing each element through LoadObject, keeping order and count;
        /// the returned list is never the one the select method built.
        /// </summary>
        private static List<Training> LoadObjects(List<Training> trainings)
        {
            List<Training> fullTrainings = new List<Training>();

            foreach (Training t in trainings)
            {
                fullTrainings.Add(LoadObject(t));
            }

            return fullTrainings;
        }
        #endregion
    }
}
