/*
 * Reads and writes rows of the Organisation table as Organisation entities. Each query method
 * builds SQL from the column-name fields below, opens a connection from DataConnection, and turns
 * each row into an entity through ToObject. Results then pass through LoadObjects or LoadObject
 * before they are returned. Insert, Update and Delete bind every value through AddParameter and
 * report success as at least one affected row. The column-name strings are shared by the SQL text
 * and by ToObject's reader lookups.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using NorlaVio.BusinessEntities;
namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Organisations Object.
    /// </summary>
	public class Organisations : DataAccessObject
	{
		#region Private Members
		// Database table name
		private static string _tableName = "Organisation";
		// Field Names
		private static string _ID = "ID";
        /// <summary>
        /// Each string is used both as a column name in the SQL text and as the key for reading
        /// that column in ToObject, so it must match the database column exactly.
        /// </summary>
        private static string _OrganisationName = "OrganisationName";
        private static string _TradingName = "TradingName";
        private static string _ABN = "ABN";
        private static string _Contact = "Contact";
        private static string _ContactEmail = "ContactEmail";
        private static string _UserName = "UserName";
        private static string _Password = "Password";
        private static string _Address = "Address";
        private static string _Suburb = "Suburb";
        private static string _State = "State";
        private static string _PostCode = "PostCode";
        private static string _Phone = "Phone";
        private static string _Email = "Email";
        private static string _StartDate = "StartDate";
        private static string _ExpiryDate = "ExpiryDate";
        private static string _RegoCode = "RegoCode";
        private static string _UnlockCode = "UnlockCode";
        private static string _UserLimit = "UserLimit";
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";
		#endregion

        #region SelectAll
        /// <summary>
        /// This method returns a collection of the items objects in the database.
        /// </summary>
        /// <returns>List<Organisation></returns>
        public static List<Organisation> SelectAll()
        {
            // Rows are collected here first and only passed to LoadObjects after the connection
            // has been disposed.
            List<Organisation> organisations = new List<Organisation>();
            
            // The using block disposes the connection when reading ends, so all rows must be read
            // inside it.
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SELECT * returns every column, and ToObject looks each column up by name, so the
                // table must contain every column named above.
                string sqlStatement = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sqlStatement);
                
                // The connection must be open before ExecuteReader is called on the command built
                // from it.
                connection.Open();
                
                IDataReader reader = command.ExecuteReader();
                
                while (reader.Read()) {
                    organisations.Add(ToObject(reader));
                }
            }
            
            // LoadObjects returns a new list holding each item after it passes through LoadObject,
            // in the same order.
            return LoadObjects(organisations);
        }
        #endregion

        #region SelectById
        /// <summary>
        /// This method returns a single Organisation object from the database matching the
        /// ID passed.
        /// </summary>
        /// <param name="id">int</param>
        /// <returns>Organisation</returns>
        public static Organisation SelectById(int id)
        {
            // Unless a row is read, this object keeps the ID a new Organisation starts with, and
            // the check below uses that ID to detect a missing row.
            Organisation organisation = new Organisation();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlStatement = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                // Binds the id argument to the @ID placeholder in the WHERE clause.
                AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                // If several rows ever matched, each would overwrite the previous one and only the
                // last would be kept.
                while (reader.Read())
                {
                    organisation = ToObject(reader);
                }
            }

            // Returns null when no row was found, and also when a row's ID is zero or negative.
            if (organisation.ID > 0)
            {
                return LoadObject(organisation);
            }

            return null;
        }
        #endregion

        #region OrganisationSelect
        /// <summary>
        /// This method returns a collection of the Organisation objects in the database having the value specified
        /// matching the value of the field.
        /// </summary>
        /// <param name="fieldName">OrganisationFieldNames</param>
        /// <param name="value">object</param>
        /// <returns>List<Organisation></returns>
        public static List<Organisation> SelectBy(Constants.OrganisationFields fieldName, object value)
        {
            List<Organisation> organisations = new List<Organisation>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum member's ToString, so member names must
                // equal column names. For a member named Suburb, the SQL is "SELECT * FROM
                // Organisation WHERE Suburb = @value". The value itself is bound as a parameter.
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                // The same @value placeholder is bound in every SelectBy overload.
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    organisations.Add(ToObject(reader));
                }
            }
            return LoadObjects(organisations);
        }

        /// <summary>
        /// This method returns a collection of the Organisation objects in the database matching the value specified
        /// with the Operator type specified.
        /// </summary>
        /// <param name="fieldName">OrganisationFieldNames</param>
        /// <param name="value">object</param>
        /// <returns>List<Organisation></returns>
        public static List<Organisation> SelectBy(Constants.OrganisationFields fieldName, string operatorType, object value)
        {
            List<Organisation> organisations = new List<Organisation>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // CheckOperator supplies the text placed between the column and @value. The rest
                // of the statement matches the equality overload.
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    organisations.Add(ToObject(reader));
                }
            }
            return LoadObjects(organisations);
        }

        /// <summary>
        /// This method returns a collection of the Organisation objects in the database having the value specified
        /// matching the value of the field.
        /// </summary>
        /// <param name="fieldName">OrganisationFieldNames</param>
        /// <param name="value">object</param>
        /// <returns>List<Organisation></returns>
        public static List<Organisation> SelectBy(Constants.OrganisationFields fieldName, object value, Constants.OrganisationFields sortField)
        {
            List<Organisation> organisations = new List<Organisation>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // ORDER BY names only the sort column, so rows come back in the database's default
                // ascending order for that column.
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    organisations.Add(ToObject(reader));
                }
            }
            return LoadObjects(organisations);
        }

        /// <summary>
        /// This method returns a collection of the Organisation objects in the database matching the value specified
        /// with the Operator type specified.
        /// </summary>
        /// <param name="fieldName">OrganisationFieldNames</param>
        /// <param name="value">object</param>
        /// <returns>List<Organisation></returns>
        public static List<Organisation> SelectBy(Constants.OrganisationFields fieldName, string operatorType, object value, Constants.OrganisationFields sortField)
        {
            List<Organisation> organisations = new List<Organisation>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Combines the operator form and the sorted form: WHERE column, operator text,
                // @value, then ORDER BY the sort column.
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    organisations.Add(ToObject(reader));
                }
            }
            return LoadObjects(organisations);
        }
        #endregion

        #region OrganisationUpdate
        /// <summary>
        /// Inserts every column except ID and writes the identity the database generates back onto
        /// the passed object.
        /// </summary>
        public static bool Insert(ref Organisation organisation)
        {
            // Starts at zero so the method returns false if the command reports no rows.
            Int32 rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column list and the VALUES list must keep the same order. The trailing SET
                // @ID = SCOPE_IDENTITY() copies the identity value created by this insert into the
                // output parameter.
                string sqlStatement = "INSERT INTO " + _tableName + " (" 
                    + _OrganisationName + ", "
            + _TradingName + ", "
            + _ABN + ", "
            + _Contact + ", "
            + _ContactEmail + ", "
            + _UserName + ", "
            + _Password + ", "
            + _Address + ", "
            + _Suburb + ", "
            + _State + ", "
            + _PostCode + ", "
            + _Phone + ", "
            + _Email + ", "
            + _StartDate + ", "
            + _ExpiryDate + ", "
            + _RegoCode + ", "
            + _UnlockCode + ", "
            + _UserLimit + ", "
            + _UpdateUser + ", "
            + _Updated + ") VALUES (@OrganisationName, @TradingName, @ABN, @Contact, @ContactEmail, @UserName, @Password, @Address, @Suburb, @State, @PostCode, @Phone, @Email, @StartDate, @ExpiryDate, @RegoCode, @UnlockCode, @UserLimit, @UpdateUser, @Updated) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                // Parameter names match the placeholders in the statement above. Each property
                // value is bound as it stands on the object.
                AddParameter(command, "OrganisationName", organisation.OrganisationName );  
                AddParameter(command, "TradingName", organisation.TradingName );  
                AddParameter(command, "ABN", organisation.ABN );  
                AddParameter(command, "Contact", organisation.Contact );  
                AddParameter(command, "ContactEmail", organisation.ContactEmail );  
                AddParameter(command, "UserName", organisation.UserName );  
                AddParameter(command, "Password", organisation.Password );  
                AddParameter(command, "Address", organisation.Address );  
                AddParameter(command, "Suburb", organisation.Suburb );  
                AddParameter(command, "State", organisation.State );  
                AddParameter(command, "PostCode", organisation.PostCode );  
                AddParameter(command, "Phone", organisation.Phone );  
                AddParameter(command, "Email", organisation.Email );  
                AddParameter(command, "StartDate", organisation.StartDate );  
                AddParameter(command, "ExpiryDate", organisation.ExpiryDate );  
                AddParameter(command, "RegoCode", organisation.RegoCode );  
                AddParameter(command, "UnlockCode", organisation.UnlockCode );  
                AddParameter(command, "UserLimit", organisation.UserLimit );  
                AddParameter(command, "UpdateUser", organisation.UpdateUser );  
                AddParameter(command, "Updated", organisation.Updated );  
                // An Int32 output parameter with no input value, which receives the ID set by the
                // statement.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference to the output parameter is kept so its value can be read after the
                // command runs.
                IDataParameter IDparameter = (IDataParameter)command.Parameters["ID"];

                connection.Open();

                // ExecuteNonQuery returns the number of rows the statement changed, which is 1 for
                // a single successful insert.
                rowsAffected = command.ExecuteNonQuery();

                // The cast expects the output parameter to hold an int after execution and assigns
                // it to the caller's object.
                organisation.ID = (int)IDparameter.Value;
            }

            // True when at least one row was inserted.
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Overwrites every column of the row whose ID matches the object's ID, so the object must
        /// carry full current values. Any property left unset replaces the stored column.
        /// </summary>
        public static bool Update(Organisation organisation)
        {
            Int32 rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The WHERE clause limits the update to one ID. The ID column itself is not
                // changed.
                string sqlStatement = "UPDATE " + _tableName + " SET "
                    + _OrganisationName + "=@OrganisationName, "
            + _TradingName + "=@TradingName, "
            + _ABN + "=@ABN, "
            + _Contact + "=@Contact, "
            + _ContactEmail + "=@ContactEmail, "
            + _UserName + "=@UserName, "
            + _Password + "=@Password, "
            + _Address + "=@Address, "
            + _Suburb + "=@Suburb, "
            + _State + "=@State, "
            + _PostCode + "=@PostCode, "
            + _Phone + "=@Phone, "
            + _Email + "=@Email, "
            + _StartDate + "=@StartDate, "
            + _ExpiryDate + "=@ExpiryDate, "
            + _RegoCode + "=@RegoCode, "
            + _UnlockCode + "=@UnlockCode, "
            + _UserLimit + "=@UserLimit, "
            + _UpdateUser + "=@UpdateUser, "
            + _Updated + "=@Updated WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                // Binds the row key used by WHERE. The other parameters supply the new column
                // values.
                AddParameter(command, "ID", organisation.ID);
                AddParameter(command, "OrganisationName", organisation.OrganisationName );  
                AddParameter(command, "TradingName", organisation.TradingName );  
                AddParameter(command, "ABN", organisation.ABN );  
                AddParameter(command, "Contact", organisation.Contact );  
                AddParameter(command, "ContactEmail", organisation.ContactEmail );  
                AddParameter(command, "UserName", organisation.UserName );  
                AddParameter(command, "Password", organisation.Password );  
                AddParameter(command, "Address", organisation.Address );  
                AddParameter(command, "Suburb", organisation.Suburb );  
                AddParameter(command, "State", organisation.State );  
                AddParameter(command, "PostCode", organisation.PostCode );  
                AddParameter(command, "Phone", organisation.Phone );  
                AddParameter(command, "Email", organisation.Email );  
                AddParameter(command, "StartDate", organisation.StartDate );  
                AddParameter(command, "ExpiryDate", organisation.ExpiryDate );  
                AddParameter(command, "RegoCode", organisation.RegoCode );  
                AddParameter(command, "UnlockCode", organisation.UnlockCode );  
                AddParameter(command, "UserLimit", organisation.UserLimit );  
                AddParameter(command, "UpdateUser", organisation.UpdateUser );  
                AddParameter(command, "Updated", organisation.Updated );  

                connection.Open();

                rowsAffected = command.ExecuteNonQuery();
            }

            // False when no row has the object's ID, because nothing was updated.
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Only the object's ID is used. Every other property is ignored.
        /// </summary>
        public static bool Delete(Organisation organisation)
        {
            Int32 rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlStatement = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlStatement);

                AddParameter(command, "ID", organisation.ID);

                connection.Open();

                rowsAffected = command.ExecuteNonQuery();
            }

            // True when a row with that ID existed and was removed.
            return (rowsAffected > 0);
        }
        #endregion
        #region Helpers
        /// <summary>
        /// Builds an entity from the reader's current row. ID must be present, while every other
        /// column is copied only when it is not DBNull, so null columns leave the property at the
        /// value a new Organisation starts with.
        /// </summary>
        private static Organisation ToObject(IDataReader reader)
		{
            Organisation organisation = new Organisation();

            // The value is parsed from its string form. A DBNull ID becomes an empty string, which
            // Int32.Parse rejects with a FormatException.
            organisation.ID = Int32.Parse(reader[_ID].ToString());
            // Comparing against DBNull.Value skips SQL NULLs, which would otherwise turn into
            // empty strings through ToString.
            if (reader[_OrganisationName] != DBNull.Value)
            {
                organisation.OrganisationName  = reader[_OrganisationName].ToString();  
            }
            if (reader[_TradingName] != DBNull.Value)
            {
                organisation.TradingName  = reader[_TradingName].ToString();  
            }
            if (reader[_ABN] != DBNull.Value)
            {
                organisation.ABN  = reader[_ABN].ToString();  
            }
            if (reader[_Contact] != DBNull.Value)
            {
                organisation.Contact  = reader[_Contact].ToString();  
            }
            if (reader[_ContactEmail] != DBNull.Value)
            {
                organisation.ContactEmail  = reader[_ContactEmail].ToString();  
            }
            if (reader[_UserName] != DBNull.Value)
            {
                organisation.UserName  = reader[_UserName].ToString();  
            }
            if (reader[_Password] != DBNull.Value)
            {
                organisation.Password  = reader[_Password].ToString();  
            }
            if (reader[_Address] != DBNull.Value)
            {
                organisation.Address  = reader[_Address].ToString();  
            }
            if (reader[_Suburb] != DBNull.Value)
            {
                organisation.Suburb  = reader[_Suburb].ToString();  
            }
            if (reader[_State] != DBNull.Value)
            {
                organisation.State  = reader[_State].ToString();  
            }
            if (reader[_PostCode] != DBNull.Value)
            {
                organisation.PostCode  = reader[_PostCode].ToString();  
            }
            if (reader[_Phone] != DBNull.Value)
            {
                organisation.Phone  = reader[_Phone].ToString();  
            }
            if (reader[_Email] != DBNull.Value)
            {
                organisation.Email  = reader[_Email].ToString();  
            }
            if (reader[_StartDate] != DBNull.Value)
            {
                // Dates are read by converting the column to text and parsing it back, so parsing
                // follows the current culture's date format.
                organisation.StartDate  = DateTime.Parse(reader[_StartDate].ToString());  
            }
            if (reader[_ExpiryDate] != DBNull.Value)
            {
                organisation.ExpiryDate  = DateTime.Parse(reader[_ExpiryDate].ToString());  
            }
            if (reader[_RegoCode] != DBNull.Value)
            {
                organisation.RegoCode  = reader[_RegoCode].ToString();  
            }
            if (reader[_UnlockCode] != DBNull.Value)
            {
                organisation.UnlockCode  = reader[_UnlockCode].ToString();  
            }
            if (reader[_UserLimit] != DBNull.Value)
            {
                // UserLimit is parsed from its string form, like ID, but only when the column is
                // not null.
                organisation.UserLimit  = Int32.Parse(reader[_UserLimit].ToString());  
            }
            if (reader[_UpdateUser] != DBNull.Value)
            {
                // UpdateUser is stored as an int, parsed the same way as UserLimit.
                organisation.UpdateUser  = Int32.Parse(reader[_UpdateUser].ToString());  
            }
            if (reader[_Updated] != DBNull.Value)
            {
                // Updated goes through the same text round trip as the other date columns.
                organisation.Updated  = DateTime.Parse(reader[_Updated].ToString());  
            }
            return organisation;
            
		}

        //For loading Foreign key relationships.
        private static Organisation LoadObject(Organisation organisation)
        {
            // Returns the same instance unchanged, so every caller currently gets exactly what
            // ToObject built.
            return organisation;
        }

        //For loading Foreign key relationships.
        private static List<Organisation> LoadObjects(List<Organisation> organisations)
        {
            // Builds a new list instead of changing the input, and keeps the original order
            // because each item is added as it is visited.
            List<Organisation> objects = new List<Organisation>();
            foreach (Organisation organisation in organisations)
            {
                objects.Add(LoadObject(organisation));
            }
            return objects;
        }
        #endregion
    }
}
