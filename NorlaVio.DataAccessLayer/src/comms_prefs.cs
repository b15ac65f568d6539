/*
 * Maps rows of the Comms_Prefs table to Comms_Pref objects and back, using plain SQL over
 * IDbConnection and IDbCommand objects obtained from DataConnection. Every public method opens its
 * own connection inside a using block, builds one SQL statement from the column-name constants,
 * binds values through AddParameter, opens the connection and executes. The read methods turn each
 * row into an object with ToObject, then pass the results through LoadObject or LoadObjects before
 * returning them. Insert, Update and Delete report success as a rows-affected count above zero,
 * and Insert also writes the new identity back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static-only data access for the Comms_Prefs table; it keeps no instance state, and the only
    /// shared state is the set of table and column names declared below, which every method reads
    /// and none changes.
    /// </summary>
    public class Comms_Prefs : DataAccessObject
    {
        /// <summary>
        /// Table name concatenated into every statement, so changing it retargets all queries at
        /// once.
        /// </summary>
        private static string _tableName = "Comms_Prefs";
        /// <summary>
        /// Key column, used in the WHERE clauses of SelectById, Update and Delete and read back
        /// unguarded by ToObject.
        /// </summary>
        private static string _ID = "ID";
        /// <summary>
        /// Each column constant from here down serves both as the column name in the SQL text and
        /// as the reader key in ToObject, so a value here must match the database column exactly;
        /// the literal parameter names used in Insert and Update repeat these names and must be
        /// kept in step by hand.
        /// </summary>
        private static string _TradingAs = "TradingAs";
        private static string _SMTPServer = "SMTPServer";
        private static string _SenderEmail = "SenderEmail";
        private static string _BCCEmail = "BCCEmail";
        private static string _SQLPort = "SQLPort";
        private static string _CashDrawerPort = "CashDrawerPort";
        private static string _PoleDisplayPort = "PoleDisplayPort";
        private static string _DocketPrinterPort = "DocketPrinterPort";
        private static string _OrganisationID = "OrganisationID";
        private static string _HasEmail = "HasEmail";
        private static string _HasSMS = "HasSMS";
        private static string _SMSUsername = "SMSUsername";
        private static string _SMSPassword = "SMSPassword";
        private static string _SMSOriginator = "SMSOriginator";
        private static string _SMSURL = "SMSURL";
        private static string _HasSkype = "HasSkype";
        private static string _HasTwitter = "HasTwitter";
        private static string _TwitterAPIKey = "TwitterAPIKey";
        private static string _TwitterAccessToken = "TwitterAccessToken";
        private static string _TwitterAccessTokenSecret = "TwitterAccessTokenSecret";
        private static string _TwitterConsumerKey = "TwitterConsumerKey";
        private static string _TwitterConsumerSecret = "TwitterConsumerSecret";
        private static string _TwitterRequestURI = "TwitterRequestURI";
        private static string _TwitterUsername = "TwitterUsername";
        private static string _TwitterPassword = "TwitterPassword";
        private static string _HasLinkedIn = "HasLinkedIn";
        private static string _LinkedInAPIKey = "LinkedInAPIKey";
        private static string _LinkedInAccessToken = "LinkedInAccessToken";
        private static string _LinkedInAccessTokenSecret = "LinkedInAccessTokenSecret";
        private static string _LinkedInConsumerKey = "LinkedInConsumerKey";
        private static string _LinkedInConsumerSecret = "LinkedInConsumerSecret";
        private static string _LinkedInRequestURI = "LinkedInRequestURI";
        private static string _LinkedInUsername = "LinkedInUsername";
        private static string _LinkedInPassword = "LinkedInPassword";
        private static string _HasFacebook = "HasFacebook";

        /// <summary>
        /// Reads every row with no filter and no ORDER BY, so list order is whatever the database
        /// returns; an empty table yields an empty list, not null.
        /// </summary>
        public static List<Comms_Pref> SelectAll()
        {
            List<Comms_Pref> comms_prefs = new List<Comms_Pref>();

            // The reader is consumed inside this block because leaving it closes the connection;
            // rows cannot be read lazily after the method returns.
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // Each Read moves to the next row, and ToObject reads the current row's
                    // columns by name.
                    comms_prefs.Add(ToObject(reader));
                }
            }
            // LoadObjects hands back a new list holding the same objects, so callers never receive
            // the local list built here.
            return LoadObjects(comms_prefs);
        }

        /// <summary>
        /// Returns the row whose ID equals id, or null when no row qualifies.
        /// </summary>
        public static Comms_Pref SelectById(int id)
        {
            Comms_Pref comms_pref = new Comms_Pref();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the table and column names are formatted into the text; the id itself
                // travels as the @ID parameter.
                string sqlCommand = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                AddParameter(cmd, "ID", id);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                // If more than one row matched, each overwrites the previous one and the last row
                // read wins.
                while (reader.Read())
                {
                    comms_pref = ToObject(reader);
                }
            }
            // When no row is read, comms_pref is still the freshly constructed object, so this
            // test decides between a result and null by its ID; a stored row whose ID is 0 or
            // negative is reported as not found in the same way.
            if (comms_pref.ID > 0)
                return LoadObject(comms_pref);
            return null;
        }

        public static List<Comms_Pref> SelectBy(Constants.Comms_PrefFields fieldName, object value)
        {
            List<Comms_Pref> comms_prefs = new List<Comms_Pref>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                // Only the comparison value is bound as a parameter; the column name is already
                // part of the command text.
                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    comms_prefs.Add(ToObject(reader));
                }
            }
            // Passes the list through LoadObjects like the other list readers, so any per-object
            // step there applies here too.
            return LoadObjects(comms_prefs);
        }

        /// <summary>
        /// Same as the equality overload, but the comparison operator comes from the caller and
        /// goes through CheckOperator before use.
        /// </summary>
        public static List<Comms_Pref> SelectBy(Constants.Comms_PrefFields fieldName, string operatorType, object value)
        {
            List<Comms_Pref> comms_prefs = new List<Comms_Pref>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Whatever CheckOperator returns is placed verbatim between the column name and
                // @value, separated by single spaces.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    comms_prefs.Add(ToObject(reader));
                }
            }
            return LoadObjects(comms_prefs);
        }

        /// <summary>
        /// Equality filter plus ORDER BY on sortField; no direction is written, so SQL's default
        /// ascending order applies.
        /// </summary>
        public static List<Comms_Pref> SelectBy(Constants.Comms_PrefFields fieldName, object value, Constants.Comms_PrefFields sortField)
        {
            List<Comms_Pref> comms_prefs = new List<Comms_Pref>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both enum values are written into the SQL by member name, so sortField must also
                // name a real column.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    comms_prefs.Add(ToObject(reader));
                }
            }
            return LoadObjects(comms_prefs);
        }

        /// <summary>
        /// Composes the WHERE clause exactly as the three-argument overload does and appends ORDER
        /// BY sortField in ascending order.
        /// </summary>
        public static List<Comms_Pref> SelectBy(Constants.Comms_PrefFields fieldName, string operatorType, object value, Constants.Comms_PrefFields sortField)
        {
            List<Comms_Pref> comms_prefs = new List<Comms_Pref>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    comms_prefs.Add(ToObject(reader));
                }
            }
            return LoadObjects(comms_prefs);
        }

        /// <summary>
        /// Inserts every column except ID and writes the key generated for the new row into
        /// comms_pref.ID, so the caller's object can be passed straight to Update or Delete
        /// afterwards.
        /// </summary>
        public static bool Insert(ref Comms_Pref comms_pref)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // One batch runs the INSERT and then SET @ID = SCOPE_IDENTITY(); in SQL Server
                // that returns the identity produced by this insert in the current scope, so
                // identities generated in other sessions or by triggers do not leak in. The column
                // list and the VALUES list must stay in the same order.
                string sqlCommand = "INSERT INTO " + _tableName + " (" + _TradingAs + ", " + _SMTPServer + ", " + _SenderEmail + ", " + _BCCEmail + ", " + _SQLPort + ", " + _CashDrawerPort + ", " + _PoleDisplayPort + ", " + _DocketPrinterPort + ", " + _OrganisationID + ", " + _HasEmail + ", " + _HasSMS + ", " + _SMSUsername + ", " + _SMSPassword + ", " + _SMSOriginator + ", " + _SMSURL + ", " + _HasSkype + ", " + _HasTwitter + ", " + _TwitterAPIKey + ", " + _TwitterAccessToken + ", " + _TwitterAccessTokenSecret + ", " + _TwitterConsumerKey + ", " + _TwitterConsumerSecret + ", " + _TwitterRequestURI + ", " + _TwitterUsername + ", " + _TwitterPassword + ", " + _HasLinkedIn + ", " + _LinkedInAPIKey + ", " + _LinkedInAccessToken + ", " + _LinkedInAccessTokenSecret + ", " + _LinkedInConsumerKey + ", " + _LinkedInConsumerSecret + ", " + _LinkedInRequestURI + ", " + _LinkedInUsername + ", " + _LinkedInPassword + ", " + _HasFacebook + ") VALUES (@TradingAs, @SMTPServer, @SenderEmail, @BCCEmail, @SQLPort, @CashDrawerPort, @PoleDisplayPort, @DocketPrinterPort, @OrganisationID, @HasEmail, @HasSMS, @SMSUsername, @SMSPassword, @SMSOriginator, @SMSURL, @HasSkype, @HasTwitter, @TwitterAPIKey, @TwitterAccessToken, @TwitterAccessTokenSecret, @TwitterConsumerKey, @TwitterConsumerSecret, @TwitterRequestURI, @TwitterUsername, @TwitterPassword, @HasLinkedIn, @LinkedInAPIKey, @LinkedInAccessToken, @LinkedInAccessTokenSecret, @LinkedInConsumerKey, @LinkedInConsumerSecret, @LinkedInRequestURI, @LinkedInUsername, @LinkedInPassword, @HasFacebook) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                // Parameter names mirror the placeholders in the statement text; a column added to
                // the SQL needs a matching AddParameter call here, and vice versa.
                AddParameter(cmd, "TradingAs", comms_pref.TradingAs);
                AddParameter(cmd, "SMTPServer", comms_pref.SMTPServer);
                AddParameter(cmd, "SenderEmail", comms_pref.SenderEmail);
                AddParameter(cmd, "BCCEmail", comms_pref.BCCEmail);
                AddParameter(cmd, "SQLPort", comms_pref.SQLPort);
                AddParameter(cmd, "CashDrawerPort", comms_pref.CashDrawerPort);
                AddParameter(cmd, "PoleDisplayPort", comms_pref.PoleDisplayPort);
                AddParameter(cmd, "DocketPrinterPort", comms_pref.DocketPrinterPort);
                AddParameter(cmd, "OrganisationID", comms_pref.OrganisationID);
                AddParameter(cmd, "HasEmail", comms_pref.HasEmail);
                AddParameter(cmd, "HasSMS", comms_pref.HasSMS);
                AddParameter(cmd, "SMSUsername", comms_pref.SMSUsername);
                AddParameter(cmd, "SMSPassword", comms_pref.SMSPassword);
                AddParameter(cmd, "SMSOriginator", comms_pref.SMSOriginator);
                AddParameter(cmd, "SMSURL", comms_pref.SMSURL);
                AddParameter(cmd, "HasSkype", comms_pref.HasSkype);
                AddParameter(cmd, "HasTwitter", comms_pref.HasTwitter);
                AddParameter(cmd, "TwitterAPIKey", comms_pref.TwitterAPIKey);
                AddParameter(cmd, "TwitterAccessToken", comms_pref.TwitterAccessToken);
                AddParameter(cmd, "TwitterAccessTokenSecret", comms_pref.TwitterAccessTokenSecret);
                AddParameter(cmd, "TwitterConsumerKey", comms_pref.TwitterConsumerKey);
                AddParameter(cmd, "TwitterConsumerSecret", comms_pref.TwitterConsumerSecret);
                AddParameter(cmd, "TwitterRequestURI", comms_pref.TwitterRequestURI);
                AddParameter(cmd, "TwitterUsername", comms_pref.TwitterUsername);
                AddParameter(cmd, "TwitterPassword", comms_pref.TwitterPassword);
                AddParameter(cmd, "HasLinkedIn", comms_pref.HasLinkedIn);
                AddParameter(cmd, "LinkedInAPIKey", comms_pref.LinkedInAPIKey);
                AddParameter(cmd, "LinkedInAccessToken", comms_pref.LinkedInAccessToken);
                AddParameter(cmd, "LinkedInAccessTokenSecret", comms_pref.LinkedInAccessTokenSecret);
                AddParameter(cmd, "LinkedInConsumerKey", comms_pref.LinkedInConsumerKey);
                AddParameter(cmd, "LinkedInConsumerSecret", comms_pref.LinkedInConsumerSecret);
                AddParameter(cmd, "LinkedInRequestURI", comms_pref.LinkedInRequestURI);
                AddParameter(cmd, "LinkedInUsername", comms_pref.LinkedInUsername);
                AddParameter(cmd, "LinkedInPassword", comms_pref.LinkedInPassword);
                AddParameter(cmd, "HasFacebook", comms_pref.HasFacebook);

                // ID is declared as an Int32 output parameter with no input value, and its handle
                // is taken now so its Value can be read once ExecuteNonQuery has filled it.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter idParameter = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();
                // ExecuteNonQuery returns the number of rows affected; the insert adds one row, so
                // a successful call gives a count above zero.
                result = cmd.ExecuteNonQuery();

                // The cast requires the output parameter to hold an int after execution; it runs
                // before the boolean result is returned, so a caller that sees true also has the
                // new ID.
                comms_pref.ID = (int)idParameter.Value;
            }
            return (result > 0);
        }

        /// <summary>
        /// Overwrites every non-key column of the row matched by comms_pref.ID with the object's
        /// current values; properties left unset on the object are written as they are, not
        /// skipped. Returns false when no row has that ID.
        /// </summary>
        public static bool Update(Comms_Pref comms_pref)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The SET list covers the same columns as Insert, and the WHERE clause on ID
                // limits the update to a single row.
                string sqlCommand = "UPDATE " + _tableName + " SET " + _TradingAs + "=@TradingAs, " + _SMTPServer + "=@SMTPServer, " + _SenderEmail + "=@SenderEmail, " + _BCCEmail + "=@BCCEmail, " + _SQLPort + "=@SQLPort, " + _CashDrawerPort + "=@CashDrawerPort, " + _PoleDisplayPort + "=@PoleDisplayPort, " + _DocketPrinterPort + "=@DocketPrinterPort, " + _OrganisationID + "=@OrganisationID, " + _HasEmail + "=@HasEmail, " + _HasSMS + "=@HasSMS, " + _SMSUsername + "=@SMSUsername, " + _SMSPassword + "=@SMSPassword, " + _SMSOriginator + "=@SMSOriginator, " + _SMSURL + "=@SMSURL, " + _HasSkype + "=@HasSkype, " + _HasTwitter + "=@HasTwitter, " + _TwitterAPIKey + "=@TwitterAPIKey, " + _TwitterAccessToken + "=@TwitterAccessToken, " + _TwitterAccessTokenSecret + "=@TwitterAccessTokenSecret, " + _TwitterConsumerKey + "=@TwitterConsumerKey, " + _TwitterConsumerSecret + "=@TwitterConsumerSecret, " + _TwitterRequestURI + "=@TwitterRequestURI, " + _TwitterUsername + "=@TwitterUsername, " + _TwitterPassword + "=@TwitterPassword, " + _HasLinkedIn + "=@HasLinkedIn, " + _LinkedInAPIKey + "=@LinkedInAPIKey, " + _LinkedInAccessToken + "=@LinkedInAccessToken, " + _LinkedInAccessTokenSecret + "=@LinkedInAccessTokenSecret, " + _LinkedInConsumerKey + "=@LinkedInConsumerKey, " + _LinkedInConsumerSecret + "=@LinkedInConsumerSecret, " + _LinkedInRequestURI + "=@LinkedInRequestURI, " + _LinkedInUsername + "=@LinkedInUsername, " + _LinkedInPassword + "=@LinkedInPassword, " + _HasFacebook + "=@HasFacebook WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                // ID is bound first but appears only in the WHERE clause, so the key itself is
                // never changed by an update.
                AddParameter(cmd, "ID", comms_pref.ID);
                AddParameter(cmd, "TradingAs", comms_pref.TradingAs);
                AddParameter(cmd, "SMTPServer", comms_pref.SMTPServer);
                AddParameter(cmd, "SenderEmail", comms_pref.SenderEmail);
                AddParameter(cmd, "BCCEmail", comms_pref.BCCEmail);
                AddParameter(cmd, "SQLPort", comms_pref.SQLPort);
                AddParameter(cmd, "CashDrawerPort", comms_pref.CashDrawerPort);
                AddParameter(cmd, "PoleDisplayPort", comms_pref.PoleDisplayPort);
                AddParameter(cmd, "DocketPrinterPort", comms_pref.DocketPrinterPort);
                AddParameter(cmd, "OrganisationID", comms_pref.OrganisationID);
                AddParameter(cmd, "HasEmail", comms_pref.HasEmail);
                AddParameter(cmd, "HasSMS", comms_pref.HasSMS);
                AddParameter(cmd, "SMSUsername", comms_pref.SMSUsername);
                AddParameter(cmd, "SMSPassword", comms_pref.SMSPassword);
                AddParameter(cmd, "SMSOriginator", comms_pref.SMSOriginator);
                AddParameter(cmd, "SMSURL", comms_pref.SMSURL);
                AddParameter(cmd, "HasSkype", comms_pref.HasSkype);
                AddParameter(cmd, "HasTwitter", comms_pref.HasTwitter);
                AddParameter(cmd, "TwitterAPIKey", comms_pref.TwitterAPIKey);
                AddParameter(cmd, "TwitterAccessToken", comms_pref.TwitterAccessToken);
                AddParameter(cmd, "TwitterAccessTokenSecret", comms_pref.TwitterAccessTokenSecret);
                AddParameter(cmd, "TwitterConsumerKey", comms_pref.TwitterConsumerKey);
                AddParameter(cmd, "TwitterConsumerSecret", comms_pref.TwitterConsumerSecret);
                AddParameter(cmd, "TwitterRequestURI", comms_pref.TwitterRequestURI);
                AddParameter(cmd, "TwitterUsername", comms_pref.TwitterUsername);
                AddParameter(cmd, "TwitterPassword", comms_pref.TwitterPassword);
                AddParameter(cmd, "HasLinkedIn", comms_pref.HasLinkedIn);
                AddParameter(cmd, "LinkedInAPIKey", comms_pref.LinkedInAPIKey);
                AddParameter(cmd, "LinkedInAccessToken", comms_pref.LinkedInAccessToken);
                AddParameter(cmd, "LinkedInAccessTokenSecret", comms_pref.LinkedInAccessTokenSecret);
                AddParameter(cmd, "LinkedInConsumerKey", comms_pref.LinkedInConsumerKey);
                AddParameter(cmd, "LinkedInConsumerSecret", comms_pref.LinkedInConsumerSecret);
                AddParameter(cmd, "LinkedInRequestURI", comms_pref.LinkedInRequestURI);
                AddParameter(cmd, "LinkedInUsername", comms_pref.LinkedInUsername);
                AddParameter(cmd, "LinkedInPassword", comms_pref.LinkedInPassword);
                AddParameter(cmd, "HasFacebook", comms_pref.HasFacebook);

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // True means at least one row matched the ID; a call that writes values identical to
            // the stored ones still counts as affected.
            return (result > 0);
        }

        /// <summary>
        /// Deletes by comms_pref.ID alone; every other property of the object is ignored. Returns
        /// false when no row has that ID.
        /// </summary>
        public static bool Delete(Comms_Pref comms_pref)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlCommand = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sqlCommand);

                AddParameter(cmd, "ID", comms_pref.ID);

                conn.Open();

                result = cmd.ExecuteNonQuery();
            }
            // The object passed in is not modified, so it still carries the deleted row's ID after
            // the call.
            return (result > 0);
        }

        /// <summary>
        /// Builds one Comms_Pref from the reader's current row, reading columns by name, so the
        /// column order of SELECT * does not matter. Every column except ID is guarded by a DBNull
        /// check, and a NULL column leaves that property at whatever value a new Comms_Pref starts
        /// with.
        /// </summary>
        private static Comms_Pref ToObject(IDataReader reader)
        {
            Comms_Pref comms_pref = new Comms_Pref();

            // ID is parsed without a DBNull check, so the key column has to be non-null in every
            // row read here.
            comms_pref.ID = int.Parse(reader[_ID].ToString());
            if (reader[_TradingAs] != DBNull.Value)
                comms_pref.TradingAs = reader[_TradingAs].ToString();
            if (reader[_SMTPServer] != DBNull.Value)
                comms_pref.SMTPServer = reader[_SMTPServer].ToString();
            if (reader[_SenderEmail] != DBNull.Value)
                comms_pref.SenderEmail = reader[_SenderEmail].ToString();
            if (reader[_BCCEmail] != DBNull.Value)
                comms_pref.BCCEmail = reader[_BCCEmail].ToString();
            // Numeric columns go through ToString and int.Parse; a stored 1433 becomes the text
            // 1433 and then the int 1433, and a value outside the int range would throw
            // OverflowException.
            if (reader[_SQLPort] != DBNull.Value)
                comms_pref.SQLPort = int.Parse(reader[_SQLPort].ToString());
            if (reader[_CashDrawerPort] != DBNull.Value)
                comms_pref.CashDrawerPort = int.Parse(reader[_CashDrawerPort].ToString());
            if (reader[_PoleDisplayPort] != DBNull.Value)
                comms_pref.PoleDisplayPort = int.Parse(reader[_PoleDisplayPort].ToString());
            if (reader[_DocketPrinterPort] != DBNull.Value)
                comms_pref.DocketPrinterPort = int.Parse(reader[_DocketPrinterPort].ToString());
            if (reader[_OrganisationID] != DBNull.Value)
                comms_pref.OrganisationID = int.Parse(reader[_OrganisationID].ToString());
            // Boolean columns are also parsed from text: a boolean value's ToString gives True or
            // False, which bool.Parse accepts, while other text such as 1 throws FormatException.
            if (reader[_HasEmail] != DBNull.Value)
                comms_pref.HasEmail = bool.Parse(reader[_HasEmail].ToString());
            if (reader[_HasSMS] != DBNull.Value)
                comms_pref.HasSMS = bool.Parse(reader[_HasSMS].ToString());
            if (reader[_SMSUsername] != DBNull.Value)
                comms_pref.SMSUsername = reader[_SMSUsername].ToString();
            if (reader[_SMSPassword] != DBNull.Value)
                comms_pref.SMSPassword = reader[_SMSPassword].ToString();
            if (reader[_SMSOriginator] != DBNull.Value)
                comms_pref.SMSOriginator = reader[_SMSOriginator].ToString();
            if (reader[_SMSURL] != DBNull.Value)
                comms_pref.SMSURL = reader[_SMSURL].ToString();
            if (reader[_HasSkype] != DBNull.Value)
                comms_pref.HasSkype = bool.Parse(reader[_HasSkype].ToString());
            if (reader[_HasTwitter] != DBNull.Value)
                comms_pref.HasTwitter = bool.Parse(reader[_HasTwitter].ToString());
            if (reader[_TwitterAPIKey] != DBNull.Value)
                comms_pref.TwitterAPIKey = reader[_TwitterAPIKey].ToString();
            if (reader[_TwitterAccessToken] != DBNull.Value)
                comms_pref.TwitterAccessToken = reader[_TwitterAccessToken].ToString();
            if (reader[_TwitterAccessTokenSecret] != DBNull.Value)
                comms_pref.TwitterAccessTokenSecret = reader[_TwitterAccessTokenSecret].ToString();
            if (reader[_TwitterConsumerKey] != DBNull.Value)
                comms_pref.TwitterConsumerKey = reader[_TwitterConsumerKey].ToString();
            if (reader[_TwitterConsumerSecret] != DBNull.Value)
                comms_pref.TwitterConsumerSecret = reader[_TwitterConsumerSecret].ToString();
            if (reader[_TwitterRequestURI] != DBNull.Value)
                comms_pref.TwitterRequestURI = reader[_TwitterRequestURI].ToString();
            if (reader[_TwitterUsername] != DBNull.Value)
                comms_pref.TwitterUsername = reader[_TwitterUsername].ToString();
            if (reader[_TwitterPassword] != DBNull.Value)
                comms_pref.TwitterPassword = reader[_TwitterPassword].ToString();
            if (reader[_HasLinkedIn] != DBNull.Value)
                comms_pref.HasLinkedIn = bool.Parse(reader[_HasLinkedIn].ToString());
            if (reader[_LinkedInAPIKey] != DBNull.Value)
                comms_pref.LinkedInAPIKey = reader[_LinkedInAPIKey].ToString();
            if (reader[_LinkedInAccessToken] != DBNull.Value)
                comms_pref.LinkedInAccessToken = reader[_LinkedInAccessToken].ToString();
            if (reader[_LinkedInAccessTokenSecret] != DBNull.Value)
                comms_pref.LinkedInAccessTokenSecret = reader[_LinkedInAccessTokenSecret].ToString();
            if (reader[_LinkedInConsumerKey] != DBNull.Value)
                comms_pref.LinkedInConsumerKey = reader[_LinkedInConsumerKey].ToString();
            if (reader[_LinkedInConsumerSecret] != DBNull.Value)
                comms_pref.LinkedInConsumerSecret = reader[_LinkedInConsumerSecret].ToString();
            if (reader[_LinkedInRequestURI] != DBNull.Value)
                comms_pref.LinkedInRequestURI = reader[_LinkedInRequestURI].ToString();
            if (reader[_LinkedInUsername] != DBNull.Value)
                comms_pref.LinkedInUsername = reader[_LinkedInUsername].ToString();
            if (reader[_LinkedInPassword] != DBNull.Value)
                comms_pref.LinkedInPassword = reader[_LinkedInPassword].ToString();
            if (reader[_HasFacebook] != DBNull.Value)
                comms_pref.HasFacebook = bool.Parse(reader[_HasFacebook].ToString());

            // Returned without further processing; callers route it through LoadObject or
            // LoadObjects.
            return comms_pref;
        }

        /// <summary>
        /// Returns its argument unchanged; because SelectById and every list reader route their
        /// results through here, a step added in this method would apply to every loaded object.
        /// </summary>
        private static Comms_Pref LoadObject(Comms_Pref comms_pref)
        {
            return comms_pref;
        }

        /// <summary>
        /// Builds a new list by passing each element through LoadObject in input order; an empty
        /// input gives an empty list, never null.
        /// </summary>
        private static List<Comms_Pref> LoadObjects(List<Comms_Pref> comms_prefs)
        {
            List<Comms_Pref> c = new List<Comms_Pref>();
            foreach (Comms_Pref comms_pref in comms_prefs)
            {
                c.Add(LoadObject(comms_pref));
            }
            return c;
        }
    }
}
