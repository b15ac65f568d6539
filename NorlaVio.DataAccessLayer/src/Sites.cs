/*
 * Reads and writes rows of the Site table as Site objects. Each public method opens its own
 * connection from DataConnection, builds SQL from the static column names or SiteFields enum
 * names, binds values with AddParameter, runs the command and lets the using block close the
 * connection. Reads go row by row through ToObject and then through LoadObjects. The operator
 * overloads first pass the requested operator through CheckOperator, which accepts a fixed list
 * and throws for anything else. Insert writes the database-generated ID back into the passed Site,
 * and Insert, Update and Delete return true only when at least one row changed.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static; SiteFields member names passed to SelectBy become column names in
    /// the SQL, so they must match the fields below.
    /// </summary>
    public class Sites : DataAccessObject
    {
        //tablename
        private static string _tableName = "Site";
        
        //fieldnames
        private static string _ID = "ID";
        /// <summary>
        /// The table is named Site, singular, unlike the class; these names are spliced into SQL
        /// unquoted, and ID is absent from inserts because the database generates it.
        /// </summary>
        private static string _CustomerID = "CustomerID";
        private static string _SiteNum = "SiteNum";
        private static string _Description = "Description";

        // Select all objects
        public static List<Site> SelectAll()
        {
            List<Site> sites = new List<Site>();

            // The connection closes when the using block ends, after all rows have been read,
            // including when a read or a conversion throws.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName;

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                // An empty table yields an empty list, not null.
                while (reader.Read())
                {
                    sites.Add(ToObject(reader));
                }
            }

            return LoadObjects(sites);
        }

        // Select a object by its id
        public static Site SelectById(int id)
        {
            // A fresh Site gives the ID test below an object to check even when no row is read.
            Site site = new Site();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string selectStatement =
                    String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                AddParameter(selectCommand, "ID", id);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                // With duplicate IDs, each row overwrites site and the last row read wins.
                while (reader.Read())
                {
                    site = ToObject(reader);
                }
            }

            // Null is returned for any ID of zero or less, so with no matching row the outcome
            // rests on the ID a new Site starts with.
            if (site.ID > 0)
                return LoadObject(site);
            else
                return null;
        }

        // Select objects by the given property and its value
        public static List<Site> SelectBy(SiteFields fieldName, object value)
        {
            List<Site> sites = new List<Site>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member's name becomes the column, so a member named CustomerID produces
                // WHERE CustomerID = @value.
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName +
                    " WHERE " + fieldName.ToString() +
                    " = @value";

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                // The name must match the @value placeholder written into the statement.
                AddParameter(selectCommand, "@value", value);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    sites.Add(ToObject(reader));
                }
            }

            return LoadObjects(sites);
        }

        // Select objects by the given property and its value with operator
        public static List<Site> SelectBy(SiteFields fieldName, string operatorType, object value)
        {
            List<Site> sites = new List<Site>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType, for example "<" or "LIKE", must be one of the SQL comparison
                // operators accepted by CheckOperator, each taking one right-hand value.
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName +
                    " WHERE " + fieldName.ToString() +
                    " " + CheckOperator(operatorType) + " @value";

                // CheckOperator has already run while the statement was built, so an unsupported
                // operator throws before the connection is opened and never reaches the database.
                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                // The value is bound as a parameter, so with LIKE the wildcards belong in the
                // value: "A%" matches site numbers that start with A.
                AddParameter(selectCommand, "@value", value);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    sites.Add(ToObject(reader));
                }
            }

            return LoadObjects(sites);
        }

        // Select objects by the given property and its value with Sort
        public static List<Site> SelectBy(SiteFields fieldName, object value,
                                            SiteFields sortField)
        {
            List<Site> sites = new List<Site>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No direction is given, so SQL Server sorts ascending by the sort column.
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName +
                    " WHERE " + fieldName.ToString() +
                    " = @value ORDER BY " + sortField.ToString();

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                AddParameter(selectCommand, "@value", value);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    sites.Add(ToObject(reader));
                }
            }

            return LoadObjects(sites);
        }

        // Select objects by the given property and its value with operator and Sort
        public static List<Site> SelectBy(SiteFields fieldName, string operatorType, 
                                            object value, SiteFields sortField)
        {
            List<Site> sites = new List<Site>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // For example, ">=" with CustomerID and a SiteNum sort gives WHERE CustomerID >=
                // @value ORDER BY SiteNum.
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName +
                    " WHERE " + fieldName.ToString() +
                    " " + CheckOperator(operatorType) +
                    " @value" +
                    " ORDER BY " + sortField.ToString();

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                AddParameter(selectCommand, "@value", value);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    sites.Add(ToObject(reader));
                }
            }

            return LoadObjects(sites);
        }

        // Insert
        public static bool Insert(ref Site site)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() in the same batch returns the identity generated by this insert
                // in this scope, which fills the output parameter @ID.
                string insertStatement =
                    "INSERT INTO " + _tableName +
                    " (" + _CustomerID +
                    ", " + _SiteNum +
                    ", " + _Description +
                    ") VALUES (" +
                    "@CustomerID, @SiteNum, @Description"  +
                    ") SET @ID = SCOPE_IDENTITY();";

                IDbCommand insertCommand =
                    DataConnection.Command(connection, insertStatement);

                AddParameter(insertCommand, "CustomerID", site.CustomerID);
                AddParameter(insertCommand, "SiteNum", site.SiteNum);
                AddParameter(insertCommand, "Description", site.Description);
                
                // Int32 output parameter with no input value; it is populated only when the
                // command executes.
                AddParameter(insertCommand, "ID", null, 
                        DbType.Int32, ParameterDirection.Output);

                IDataParameter idParameter = 
                            (IDataParameter)insertCommand.Parameters["ID"];

                connection.Open();

                rowsAffected = insertCommand.ExecuteNonQuery();
                // Read after ExecuteNonQuery, because output values are set only then; the int
                // cast throws if the value is DBNull.
                site.ID = (int)idParameter.Value;
            }

            return rowsAffected > 0;
        }

        // Update
        public static bool Update(Site site)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // All non-key columns are overwritten from the object, and the row is located by
                // ID.
                string updateStatement =
                    "UPDATE " + _tableName +
                    " SET " + _CustomerID + "=@CustomerID, " +
                    _SiteNum + "=@SiteNum, " +
                    _Description + "=@Description WHERE " +
                    _ID + "=@ID";

                IDbCommand updateCommand =
                    DataConnection.Command(connection, updateStatement);

                AddParameter(updateCommand, "ID", site.ID);
                AddParameter(updateCommand, "CustomerID", site.CustomerID);
                AddParameter(updateCommand, "SiteNum", site.SiteNum);
                AddParameter(updateCommand, "Description", site.Description);

                connection.Open();

                rowsAffected = updateCommand.ExecuteNonQuery();
            }

            // False when no row has this ID.
            return rowsAffected > 0;
        }

        // Delete
        public static bool Delete(Site site)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string deleteStatement =
                    String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand deleteCommand =
                    DataConnection.Command(connection, deleteStatement);

                // Only site.ID matters for the delete.
                AddParameter(deleteCommand, "ID", site.ID);

                connection.Open();

                rowsAffected = deleteCommand.ExecuteNonQuery();
            }

            // False when nothing matched, for example a Site that was never inserted.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Returns the comparison operator in upper case if it is a supported SQL comparison
        /// operator taking one right-hand value; otherwise throws ArgumentException.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            // A null operator becomes empty and is rejected. Trimming and upper-casing let " like
            // " match as LIKE, but inner spacing must be exact, so "NOT  LIKE" with two spaces
            // throws.
            string op = (operatorType ?? "").Trim().ToUpperInvariant();
            switch (op)
            {
                // <> and != both mean not-equal, and !< and !> are SQL Server's not-less-than and
                // not-greater-than; each is returned in its normalised form, not mapped to another
                // operator.
                case "=": case "<>": case "!=": case "<": case ">": case "<=": case ">=":
                case "!<": case "!>": case "LIKE": case "NOT LIKE":
                    return op;
            }
            // Operators that take no value or a list, such as IS NULL, IN or BETWEEN, are not in
            // the list and end up here.
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Copies the current row into a new Site; ID is always read, while the other columns are
        /// set only when not DBNull, so null columns keep the constructor's values.
        /// </summary>
        private static Site ToObject(IDataReader reader)
        {
            Site site = new Site();

            // A DBNull ID becomes an empty string, and Int32.Parse throws FormatException on it.
            site.ID = Int32.Parse(reader[_ID].ToString());

            // CustomerID is converted via text, so a stored 12 becomes "12" and then 12.
            if(reader[_CustomerID] != System.DBNull.Value)
                site.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
            if(reader[_SiteNum] != System.DBNull.Value)
                site.SiteNum = reader[_SiteNum].ToString();
            if (reader[_Description] != System.DBNull.Value)
                site.Description = reader[_Description].ToString();

            return site;
        }

        /// <summary>
        /// Returns the same instance unchanged; SelectById and LoadObjects both route results
        /// through it.
        /// </summary>
        private static Site LoadObject(Site site)
        {
            return site;
        }

        /// <summary>
        /// Returns a new list with the same Site references in the same order; an empty input gives
        /// an empty list.
        /// </summary>
        private static List<Site> LoadObjects(List<Site> sites)
        {
            List<Site> newSites = new List<Site>();

            foreach (Site site in sites)
            {
                newSites.Add(LoadObject(site));
            }

            return newSites;
        }
    }
}
