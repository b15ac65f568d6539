/*
 * Maps rows of the SOPs table to SOP objects and back. Every public method follows one pattern:
 * take a new connection from DataConnection, build SQL from the static column-name fields or from
 * SOPFields enum names, bind values through AddParameter, execute, and let the using block close
 * the connection. Read methods convert each row with ToObject and pass the list through
 * LoadObjects, so a per-object step placed in LoadObject reaches every read. Insert writes the new
 * identity back into the caller's SOP, and Insert, Update and Delete report success as at least
 * one affected row. Each call opens its own connection, so calls share no connection state.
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
    /// Every member is static, so the class is used without an instance; SelectBy turns SOPFields
    /// member names into column names, so those names must match the columns below.
    /// </summary>
    public class SOPs : DataAccessObject
    {
        //tablename
        private static string _tableName = "SOPs";
        
        //fieldnames
        private static string _ID = "ID";
        /// <summary>
        /// Column names are joined into SQL unquoted and must match the table exactly as written;
        /// ID is left out of inserts because the database generates it and Insert reads it back.
        /// </summary>
        private static string _Title = "Title";
        private static string _SOPNum = "SOPNum";
        private static string _PreRequisite = "PreRequisite";
        private static string _RenewalPeriod = "RenewalPeriod";
        private static string _ClientID = "ClientID";
        private static string _DocID = "DocID";

        // Select all objects
        public static List<SOP> SelectAll()
        {
            List<SOP> sops = new List<SOP>();

            // The using block closes the connection when it ends, after every row has been read
            // into sops, and also when ExecuteReader or ToObject throws.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName;

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                // Each Read moves to the next row; an empty table leaves sops empty, so an empty
                // list is returned rather than null.
                while (reader.Read())
                {
                    sops.Add(ToObject(reader));
                }
            }

            // The list goes through LoadObjects so results from every select get the same
            // per-object step.
            return LoadObjects(sops);
        }

        // Select a object by its id
        public static SOP SelectById(int id)
        {
            // Starts as a fresh SOP so the ID test below has an object to check even when no row
            // is read.
            SOP sop = new SOP();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string selectStatement =
                    String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                AddParameter(selectCommand, "ID", id);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                // If several rows carry the same ID, each overwrites sop and the last row read is
                // kept.
                while (reader.Read())
                {
                    sop = ToObject(reader);
                }
            }

            // Any ID of zero or less gives null, so with no matching row the result depends on the
            // ID a new SOP starts with.
            if (sop.ID > 0)
                return LoadObject(sop);
            else
                return null;
        }

        // Select objects by the given property and its value
        public static List<SOP> SelectBy(SOPFields fieldName, object value)
        {
            List<SOP> sops = new List<SOP>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column comes from the enum member's name, so a member named Title produces
                // WHERE Title = @value; only the value travels as a parameter.
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName +
                    " WHERE " + fieldName.ToString() +
                    " = @value";

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                // The name passed here must match the @value placeholder in the statement above.
                AddParameter(selectCommand, "@value", value);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    sops.Add(ToObject(reader));
                }
            }

            return LoadObjects(sops);
        }

        // Select objects by the given property and its value with operator
        public static List<SOP> SelectBy(SOPFields fieldName, string operatorType, object value)
        {
            List<SOP> sops = new List<SOP>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // CheckOperator's result is placed between the column and @value, so "<" with a
                // RenewalPeriod member gives WHERE RenewalPeriod < @value.
                string selectStatement =
                    "SELECT * " +
                    "FROM " + _tableName +
                    " WHERE " + fieldName.ToString() +
                    " " + CheckOperator(operatorType) + " @value";

                IDbCommand selectCommand =
                    DataConnection.Command(connection, selectStatement);

                AddParameter(selectCommand, "@value", value);

                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    sops.Add(ToObject(reader));
                }
            }

            return LoadObjects(sops);
        }

        // Select objects by the given property and its value with Sort
        public static List<SOP> SelectBy(SOPFields fieldName, object value,
                                            SOPFields sortField)
        {
            List<SOP> sops = new List<SOP>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No sort direction is written, so SQL Server orders the rows ascending by the
                // sort column.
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
                    sops.Add(ToObject(reader));
                }
            }

            return LoadObjects(sops);
        }

        // Select objects by the given property and its value with operator and Sort
        public static List<SOP> SelectBy(SOPFields fieldName, string operatorType, 
                                            object value, SOPFields sortField)
        {
            List<SOP> sops = new List<SOP>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Combines the operator and sort forms: "LIKE" with Title and a SOPNum sort gives
                // WHERE Title LIKE @value ORDER BY SOPNum, and any LIKE wildcards must be part of
                // the value itself.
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
                    sops.Add(ToObject(reader));
                }
            }

            return LoadObjects(sops);
        }

        // Insert
        public static bool Insert(ref SOP sop)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The trailing SET @ID = SCOPE_IDENTITY() runs in the same batch and returns the
                // identity SQL Server generated for this insert in this scope, not one generated
                // by a trigger.
                string insertStatement =
                    "INSERT INTO " + _tableName +
                    " (" + _Title +
                    ", " + _SOPNum +
                    ", " + _PreRequisite +
                    ", " + _RenewalPeriod +
                    ", " + _ClientID +
                    ", " + _DocID +
                    ") VALUES (" +
                    "@Title, @SOPNum, @PreRequisite, @RenewalPeriod, @ClientID, @DocID"  +
                    ") SET @ID = SCOPE_IDENTITY();";

                IDbCommand insertCommand =
                    DataConnection.Command(connection, insertStatement);

                AddParameter(insertCommand, "Title", sop.Title);
                AddParameter(insertCommand, "SOPNum", sop.SOPNum);
                AddParameter(insertCommand, "PreRequisite", sop.PreRequisite);
                AddParameter(insertCommand, "RenewalPeriod", sop.RenewalPeriod);
                AddParameter(insertCommand, "ClientID", sop.ClientID);
                AddParameter(insertCommand, "DocID", sop.DocID);
                
                // Declared as an Int32 output parameter with no input value; it only receives the
                // new ID once the command has run.
                AddParameter(insertCommand, "ID", null, 
                        DbType.Int32, ParameterDirection.Output);

                // A reference is kept so the output value can be read after execution.
                IDataParameter idParameter = 
                            (IDataParameter)insertCommand.Parameters["ID"];

                connection.Open();

                rowsAffected = insertCommand.ExecuteNonQuery();
                // Output parameters are filled only after execution, so the ID is read here; the
                // cast to int throws InvalidCastException if the value comes back as DBNull.
                sop.ID = (int)idParameter.Value;
            }

            // True when the insert wrote a row.
            return rowsAffected > 0;
        }

        // Update
        public static bool Update(SOP sop)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column except ID is overwritten from the object, so properties left at
                // their defaults are written as those defaults; ID only selects the row.
                string updateStatement =
                    "UPDATE " + _tableName +
                    " SET " + _Title + "=@Title, " +
                    _SOPNum + "=@SOPNum, " +
                    _PreRequisite + "=@PreRequisite, " +
                    _RenewalPeriod + "=@RenewalPeriod, " +
                    _ClientID + "=@ClientID, " +
                    _DocID + "=@DocID WHERE " +
                    _ID + "=@ID";

                IDbCommand updateCommand =
                    DataConnection.Command(connection, updateStatement);

                AddParameter(updateCommand, "ID", sop.ID);
                AddParameter(updateCommand, "Title", sop.Title);
                AddParameter(updateCommand, "SOPNum", sop.SOPNum);
                AddParameter(updateCommand, "PreRequisite", sop.PreRequisite);
                AddParameter(updateCommand, "RenewalPeriod", sop.RenewalPeriod);
                AddParameter(updateCommand, "ClientID", sop.ClientID);
                AddParameter(updateCommand, "DocID", sop.DocID);

                connection.Open();

                rowsAffected = updateCommand.ExecuteNonQuery();
            }

            // False when no row has this ID, because the update then affects zero rows.
            return rowsAffected > 0;
        }

        // Delete
        public static bool Delete(SOP sop)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string deleteStatement =
                    String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand deleteCommand =
                    DataConnection.Command(connection, deleteStatement);

                // Only sop.ID is used; every other property of the object is ignored.
                AddParameter(deleteCommand, "ID", sop.ID);

                connection.Open();

                rowsAffected = deleteCommand.ExecuteNonQuery();
            }

            // False when the ID matches no row, for example a SOP that was never inserted.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Copies the reader's current row into a new SOP. ID is read unconditionally, while every
        /// other column is set only when it is not DBNull, so null columns keep whatever value the
        /// SOP constructor gives.
        /// </summary>
        private static SOP ToObject(IDataReader reader)
        {
            SOP sop = new SOP();

            // ID is parsed from its text form; a DBNull ID turns into an empty string, and
            // Int32.Parse then throws FormatException.
            sop.ID = Int32.Parse(reader[_ID].ToString());

            if(reader[_Title] != System.DBNull.Value)
                sop.Title = reader[_Title].ToString();
            if(reader[_SOPNum] != System.DBNull.Value)
                sop.SOPNum = reader[_SOPNum].ToString();
            // Integer columns go through ToString and Int32.Parse, so a stored 30 becomes "30" and
            // then 30, while a value with a fraction such as 2.5 would throw.
            if(reader[_PreRequisite] != System.DBNull.Value)
                sop.PreRequisite = Int32.Parse(reader[_PreRequisite].ToString());
            if(reader[_RenewalPeriod] != System.DBNull.Value)
                sop.RenewalPeriod = Int32.Parse(reader[_RenewalPeriod].ToString());
            if(reader[_ClientID] != System.DBNull.Value)
                sop.ClientID = Int32.Parse(reader[_ClientID].ToString());
            if(reader[_DocID] != System.DBNull.Value)
                sop.DocID = Int32.Parse(reader[_DocID].ToString());

            return sop;
        }

        /// <summary>
        /// Returns the same instance unchanged; both SelectById and LoadObjects pass their results
        /// through here.
        /// </summary>
        private static SOP LoadObject(SOP sop)
        {
            return sop;
        }

        /// <summary>
        /// Builds a new list holding the same SOP references in the same order; an empty input
        /// gives an empty list.
        /// </summary>
        private static List<SOP> LoadObjects(List<SOP> sops)
        {
            List<SOP> newSops = new List<SOP>();

            foreach (SOP sop in sops)
            {
                newSops.Add(LoadObject(sop));
            }

            return newSops;
        }
    }
}
